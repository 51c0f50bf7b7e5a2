''' <summary>
''' Shows the chosen photos. The photos selected here are the primary ones; the button hands both
''' sets of file paths to Form1, which closes this form.
''' </summary>
Public Class Form3
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim nonselecteditems As New List(Of String)
        Dim selecteditems As New List(Of String)
        For Each item As ListViewItem In ListView1.Items
            If item.Selected Then
                selecteditems.Add(item.Text)
            Else
                nonselecteditems.Add(item.Text)
            End If
        Next
        Form1.UploadImagesAndCreateFiles(nonselecteditems, selecteditems)
    End Sub
End Class
