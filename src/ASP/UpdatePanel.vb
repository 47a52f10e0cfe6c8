Imports System.Web.UI

Namespace ASP

    ''' <summary>Mono's UpdatePanel does not implement IAttributeAccessor, which the compiled page uses to give each
    ''' panel its style. The compiled page's "New UpdatePanel()" finds this one first, in its own namespace: it keeps
    ''' the attributes and writes them on the panel's element.</summary>
    Public Class UpdatePanel
        Inherits System.Web.UI.UpdatePanel
        Implements IAttributeAccessor

        Private ReadOnly _attributes As New Dictionary(Of String, String)

        Public Function GetAttribute(ByVal key As String) As String Implements IAttributeAccessor.GetAttribute
            Dim value As String = Nothing
            _attributes.TryGetValue(key, value)
            Return value
        End Function

        Public Sub SetAttribute(ByVal key As String, ByVal value As String) Implements IAttributeAccessor.SetAttribute
            _attributes(key) = value
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            For Each attribute As KeyValuePair(Of String, String) In _attributes
                writer.AddAttribute(attribute.Key, attribute.Value)
            Next
            MyBase.Render(writer)
        End Sub
    End Class

End Namespace
