' Declares the private field behind the shared ActiveItem property.
Imports Glassix.Types
Imports Glassix.Types.Layers.TextLayer

Namespace Project
  Partial Friend Class Text

#Region " Properties "

    Private Shared _activeItem As TextItem

#End Region

  End Class

End Namespace
