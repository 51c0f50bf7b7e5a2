' Stand-in for the commercial BaiqiSoft MstHtmlEditor control, which needs Windows' HTML engine.
' It is a plain multi-line text box: the HTML body is edited as text, and BodyHTML gets and sets it.
' The licence key, toolbar switches and data source are kept as plain properties and do nothing.
Namespace Global.BaiqiSoft.HtmlEditorControl
    Public Class MstHtmlEditor
        Inherits TextBox

        Public Property LicenseKey As String
        Public Property ShowEditorModeToolbar As Boolean
        Public Property ShowFormattingToolbar As Boolean
        Public Property ShowStandardToolbar As Boolean
        Public Property DataSource As Object

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Both
        End Sub

        Public Property BodyHTML As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class
End Namespace
