''' <summary>
''' Drives the windows as a user would: shows them, lets their events run and closes them again.
''' </summary>
Public Module UI
    Public ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

    Public Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Public Sub Start(window As Form)
        window.Show()
        Pump()
    End Sub
End Module

''' <summary>
''' Each test starts in the desktop folder, as the parts are started, and closes every window it
''' opened.
''' </summary>
Public MustInherit Class WindowTest
    <SetUp>
    Public Sub EnterTheDesktop()
        Environment.CurrentDirectory = UI.Desktop
    End Sub

    <TearDown>
    Public Sub CloseAll()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Close()
            window.Dispose()
        Next
        UI.Pump()
    End Sub
End Class
