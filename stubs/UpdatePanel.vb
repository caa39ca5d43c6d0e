' Stand-in for Mono: .NET 4's UpdatePanel implements IAttributeAccessor and the compiled page
' sets its style through it; Mono's does not. This one keeps the attributes and renders them on the panel's div.
Public Class UpdatePanel
    Inherits System.Web.UI.UpdatePanel
    Implements IAttributeAccessor

    Private ReadOnly attributeValues As New AttributeCollection(New StateBag(True))

    Public Function GetAttribute(ByVal key As String) As String Implements IAttributeAccessor.GetAttribute
        Return attributeValues(key)
    End Function

    Public Sub SetAttribute(ByVal key As String, ByVal value As String) Implements IAttributeAccessor.SetAttribute
        attributeValues(key) = value
    End Sub

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        attributeValues.AddAttributes(writer)
        MyBase.Render(writer)
    End Sub
End Class
