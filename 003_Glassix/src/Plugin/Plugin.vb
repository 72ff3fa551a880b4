' Checks whether a loaded plugin with one fixed GUID meets the minimum version in Features. If it
' does not, the user is asked to update their license, and the account page opens in a browser if
' they agree. PluginHost extends the suite's plugin host and creates a MainForm at construction,
' which exposes the Glassix main form held in its _form field.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.AppFramework
Imports VellaZa.Suite.Core.ExtensionMethods
Imports Glassix.Common
Imports Glassix.Types.Layers.BackgroundBackdropLayer
Imports Glassix.Types.SettingsClasses

Namespace Plugin

	Class Handler
		''' <summary>
		''' Each loaded plugin is checked in turn. The first one whose GUID matches and whose
		''' version is below the minimum returns the prompt's result. The function returns True when
		''' no such plugin is loaded.
		''' </summary>
		Friend Shared Function IsRegisteredVersionValid() As Boolean

			For Each loadedPlugin In Startup.App.Plugins.List
				If loadedPlugin.Guid = "A395F770-F053-41BD-BECE-D7ABB7389FF8" AndAlso
				   Not (loadedPlugin.Version >= Features.REGISTERED_PLUGIN_MINIMUM_VERSION) Then

					Return Registered_PluginVersionNotMet()

				End If
			Next

			Return True

		End Function

		''' <summary>
		''' Returns False only when the user answers Yes, after the browser is launched. Answering
		''' No returns True, so the caller then treats the version as acceptable.
		''' </summary>
		Private Shared Function Registered_PluginVersionNotMet() As Boolean
			If Startup.App.Message("Your license needs to be updated as Glassix has new features that the license may not be providing." _
						 & "||" _
						 & "You'll need to exit Glassix by selecting Yes below, download and install the license installer from your account, and start Glassix again." _
						 & "||" _
						 & "Exit Glassix and go to your account now?", "License Outdated", MessageBoxButtons.YesNo, MessageBoxIcon.Question, "\t\") = DialogResult.Yes Then
				Call "http://account.vendor-site.example/".LaunchInBrowser(Nothing)
				Return False
			End If

			Return True
		End Function

	End Class

	Public Class PluginHost
		Inherits VellaZa.Suite.Core.AppFramework.Plugins.PluginHost

		Private _mainForm As New MainForm()

		Sub New(app As App)
			MyBase.New(app)
		End Sub

		Public ReadOnly Property MainForm As MainForm
			Get
				Return _mainForm
			End Get
		End Property

	End Class

	Public Class MainForm

		Protected Friend _form As Glassix.Forms.Main

		Public ReadOnly Property Form As Glassix.Forms.Main
			Get
				Return _form
			End Get
		End Property

	End Class

End Namespace
