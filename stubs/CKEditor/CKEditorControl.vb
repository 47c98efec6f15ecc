' Stand-in for the CKEditor for ASP.NET server control, which no package registry serves:
' a plain multi-line text box that keeps the members the page sets. BasePath and ExtraPlugins
' name the editor's script folder and plug-ins; no editor script is loaded.
Namespace CKEditor.NET
    Public Class CKEditorControl
        Inherits System.Web.UI.WebControls.TextBox

        Public Sub New()
            TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        End Sub

        Public Property BasePath As String
        Public Property ExtraPlugins As String
    End Class
End Namespace
