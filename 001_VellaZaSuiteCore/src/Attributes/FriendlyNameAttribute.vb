Imports System.ComponentModel

Namespace Attributes

    ''' <summary>
    ''' Gives a property the name a property grid shows. Only FriendlyNamePropertyDescriptor reads
    ''' it.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property)> _
    Public Class FriendlyNameAttribute
        Inherits Attribute

        ''' <summary>
        ''' The constructor always overwrites this field. DisplayName returns it unchanged.
        ''' </summary>
        Private _name As String = ""

        Public Sub New(ByVal name As String)
            _name = name
        End Sub

        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        ''' <summary>
        ''' Wraps a property descriptor and passes every member through to it, except DisplayName.
        ''' </summary>
        Public Class FriendlyNamePropertyDescriptor
            Inherits PropertyDescriptor
            ''' <summary>
            ''' All members delegate to this descriptor. DisplayName uses it only when no
            ''' FriendlyNameAttribute is found.
            ''' </summary>
            Private basePropertyDescriptor As PropertyDescriptor

            Public Sub New(ByVal pd As PropertyDescriptor)
                ' Copying pd here fills AttributeArray, which DisplayName searches.
                MyBase.New(pd)
                basePropertyDescriptor = pd
            End Sub

            ''' <summary>
            ''' Subscriptions are kept by the wrapped descriptor. A handler added here is removed by
            ''' RemoveValueChanged with the same component and handler.
            ''' </summary>
            Public Overrides Sub AddValueChanged(ByVal component As Object, ByVal handler As EventHandler)
                basePropertyDescriptor.AddValueChanged(component, handler)
            End Sub

            ''' <summary>
            ''' This returns the wrapped descriptor's attributes. DisplayName instead reads
            ''' AttributeArray, which was copied from the same descriptor in the constructor.
            ''' </summary>
            Public Overrides ReadOnly Property Attributes() As AttributeCollection
                Get
                    Return basePropertyDescriptor.Attributes
                End Get
            End Property

            Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
                Return basePropertyDescriptor.CanResetValue(component)
            End Function

            Public Overrides ReadOnly Property Category() As String
                Get
                    Return basePropertyDescriptor.Category
                End Get
            End Property

            Public Overrides ReadOnly Property ComponentType() As Type
                Get
                    Return basePropertyDescriptor.ComponentType
                End Get
            End Property

            Public Overrides ReadOnly Property Converter() As System.ComponentModel.TypeConverter
                Get
                    Return basePropertyDescriptor.Converter
                End Get
            End Property

            Public Overrides ReadOnly Property Description() As String
                Get
                    Return basePropertyDescriptor.Description
                End Get
            End Property

            Public Overrides ReadOnly Property DesignTimeOnly() As Boolean
                Get
                    Return basePropertyDescriptor.DesignTimeOnly
                End Get
            End Property

            Public Overrides ReadOnly Property DisplayName() As String
                Get
                    ' The first FriendlyNameAttribute found wins, even if its Name is empty.
                    ' Without one, the wrapped descriptor's display name is used.
                    For Each attrib As Attribute In AttributeArray
                        ' Example: a property marked FriendlyName("Start time") shows "Start time"
                        ' in the grid, while Name still returns the real property name.
                        If TypeOf attrib Is FriendlyNameAttribute Then
                            Return (DirectCast(attrib, FriendlyNameAttribute)).Name
                        End If
                    Next
                    Return basePropertyDescriptor.DisplayName
                End Get
            End Property

            ''' <summary>
            ''' Equals and GetHashCode both delegate to the wrapped descriptor, so equal objects get
            ''' matching hash codes under its rules.
            ''' </summary>
            Public Overrides Function Equals(ByVal obj As Object) As Boolean
                Return basePropertyDescriptor.Equals(obj)
            End Function

            ''' <summary>
            ''' Child properties come back unwrapped, so nested properties show their own display
            ''' names and not friendly names.
            ''' </summary>
            Public Overrides Function GetChildProperties(ByVal instance As Object, ByVal filter() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection
                Return basePropertyDescriptor.GetChildProperties(instance, filter)
            End Function

            Public Overrides Function GetEditor(ByVal editorBaseType As Type) As Object
                Return basePropertyDescriptor.GetEditor(editorBaseType)
            End Function

            Public Overrides Function GetHashCode() As Integer
                Return basePropertyDescriptor.GetHashCode()
            End Function

            ''' <summary>
            ''' The component is the object returned by FriendlyNameBase.GetPropertyOwner, and the
            ''' wrapped descriptor reads the value from it.
            ''' </summary>
            Public Overrides Function GetValue(ByVal component As Object) As Object
                Return basePropertyDescriptor.GetValue(component)
            End Function

            Public Overrides ReadOnly Property IsBrowsable() As Boolean
                Get
                    Return basePropertyDescriptor.IsBrowsable
                End Get
            End Property

            Public Overrides ReadOnly Property IsLocalizable() As Boolean
                Get
                    Return basePropertyDescriptor.IsLocalizable
                End Get
            End Property

            Public Overrides ReadOnly Property IsReadOnly() As Boolean
                Get
                    Return basePropertyDescriptor.IsReadOnly
                End Get
            End Property

            ''' <summary>
            ''' Only DisplayName changes; Name stays the real property name. Code that looks up
            ''' properties by name still finds them.
            ''' </summary>
            Public Overrides ReadOnly Property Name() As String
                Get
                    Return basePropertyDescriptor.Name
                End Get
            End Property

            Public Overrides ReadOnly Property PropertyType() As Type
                Get
                    Return basePropertyDescriptor.PropertyType
                End Get
            End Property

            Public Overrides Sub RemoveValueChanged(ByVal component As Object, ByVal handler As EventHandler)
                basePropertyDescriptor.RemoveValueChanged(component, handler)
            End Sub

            ''' <summary>
            ''' Reset, set and serialization checks act on the real property through the wrapped
            ''' descriptor, so the wrapper adds no behaviour of its own to values.
            ''' </summary>
            Public Overrides Sub ResetValue(ByVal component As Object)
                basePropertyDescriptor.ResetValue(component)
            End Sub

            Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
                basePropertyDescriptor.SetValue(component, value)
            End Sub

            Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
                Return basePropertyDescriptor.ShouldSerializeValue(component)
            End Function

            Public Overrides Function ToString() As String
                Return basePropertyDescriptor.ToString()
            End Function
        End Class

        ''' <summary>
        ''' Derive from this class to get friendly names in a property grid, which asks
        ''' ICustomTypeDescriptor for properties.
        ''' </summary>
        Public Class FriendlyNameBase
            Implements ICustomTypeDescriptor

            ''' <summary>
            ''' The attributes array acts as a filter that TypeDescriptor applies first, so only
            ''' properties that match it get wrapped.
            ''' </summary>
            Protected Function GetFriendlyProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection
                ' Passing True skips this class's own ICustomTypeDescriptor. Without it,
                ' TypeDescriptor would call back into GetProperties and recurse without end.
                Dim properties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me, attributes, True)
                ' A new collection is built because the one from TypeDescriptor is read-only, and
                ' calling Add on it would throw.
                Dim newProperties As New PropertyDescriptorCollection(New PropertyDescriptor() {})
                For Each oProperty As PropertyDescriptor In properties
                    ' Every property is wrapped, including those without the attribute; for those,
                    ' DisplayName falls back to the original name. The order follows
                    ' TypeDescriptor's order.
                    newProperties.Add(New FriendlyNamePropertyDescriptor(oProperty))
                Next
                Return newProperties
            End Function

            Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
                ' Each call passes True, so the default reflection-based answer is used and the
                ' call never comes back into this class.
                Return TypeDescriptor.GetAttributes(Me, True)
            End Function

            ''' <summary>
            ''' Class name, component name and converter come from the default reflection-based
            ''' description, unchanged by friendly names.
            ''' </summary>
            Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
                Return TypeDescriptor.GetClassName(Me, True)
            End Function

            Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
                Return TypeDescriptor.GetComponentName(Me, True)
            End Function

            Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
                Return TypeDescriptor.GetConverter(Me, True)
            End Function

            ''' <summary>
            ''' Events are not wrapped, so event names in a grid keep their normal display names.
            ''' </summary>
            Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
                Return TypeDescriptor.GetDefaultEvent(Me, True)
            End Function

            ''' <summary>
            ''' The default property descriptor comes straight from TypeDescriptor without wrapping,
            ''' so its DisplayName is the plain one.
            ''' </summary>
            Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
                Return TypeDescriptor.GetDefaultProperty(Me, True)
            End Function

            Public Function GetEditor(ByVal editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
                Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
            End Function

            Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
                Return TypeDescriptor.GetEvents(Me, True)
            End Function

            Public Function GetEvents(ByVal attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
                Return TypeDescriptor.GetEvents(Me, attributes, True)
            End Function

            Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
                ' An empty filter keeps every property.
                Return GetFriendlyProperties(New Attribute() {})
            End Function

            ''' <summary>
            ''' This overload receives the filter array a property grid or TypeDescriptor passes in,
            ''' and hands it to GetFriendlyProperties unchanged.
            ''' </summary>
            Public Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
                Return GetFriendlyProperties(attributes)
            End Function

            Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
                ' This instance is the component handed to the wrapped descriptors' GetValue and
                ' SetValue.
                Return Me
            End Function
        End Class
    End Class
End Namespace
