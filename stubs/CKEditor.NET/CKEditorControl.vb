' Stand-in for CKEditor.NET's CKEditorControl, which no package registry serves: a plain
' multi-line text editor whose Text posts back, with the BasePath that the page sets. The real
' editor's rich text is HTML: the site's web.config lets posted HTML through.
Namespace CKEditor.NET
    Public Class CKEditorControl
        Inherits TextBox

        Public Sub New()
            TextMode = TextBoxMode.MultiLine
        End Sub

        Public Property BasePath As String
    End Class
End Namespace
