Imports System.Reflection

''' <summary>
''' Drives the windows as a user would: shows them, raises the events a click or a key raises,
''' answers their dialogs and closes them again.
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

    ''' <summary>
    ''' Raises an event the way Windows Forms does, through the control's protected On... method.
    ''' </summary>
    Public Sub Raise(control As Control, onMethod As String, Optional args As EventArgs = Nothing)
        GetType(Control).GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing,
                                   {If(args, EventArgs.Empty).GetType()}, Nothing) _
            .Invoke(control, {If(args, EventArgs.Empty)})
        Pump()
    End Sub

    Public Sub PressEnter(box As TextBox)
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Runs the answer once the next modal dialog is open, as its message loop runs. One more tick
    ''' wakes that loop, which then sees the dialog closed.
    ''' </summary>
    Public Sub WhenModal(answer As Action)
        Dim timer As New Timer With {.Interval = 200}
        Dim answered = False
        AddHandler timer.Tick, Sub()
                                   If answered Then
                                       timer.Dispose()
                                   Else
                                       answered = True
                                       answer()
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Presses one of a common dialog's own buttons, such as the folder dialog's okButton.
    ''' </summary>
    Public Sub PressDialogButton(dialog As CommonDialog, buttonField As String)
        Dim button = CType(FindField(dialog.GetType(), buttonField).GetValue(dialog), Button)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Chooses these files in an open file dialog and presses its Open button.
    ''' </summary>
    Public Sub ChooseFiles(dialog As OpenFileDialog, files As IEnumerable(Of String))
        Dim nameBox = CType(FindField(GetType(FileDialog), "fileNameComboBox").GetValue(dialog), ComboBox)
        nameBox.Text = String.Join(" ", files.Select(Function(f) """" & f & """"))
        PressDialogButton(dialog, "openSaveButton")
    End Sub

    Private ReadOnly Answerers As New List(Of Timer)

    ''' <summary>
    ''' From now until the test ends, presses OK on every message box that opens. The list that it
    ''' returns collects their texts.
    ''' </summary>
    Public Function AnswerMessageBoxes() As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                                       messages.Add(CStr(FindField(box.GetType(), "msgbox_text").GetValue(box)))
                                       CType(FindField(box.GetType(), "buttons").GetValue(box), Button())(0).PerformClick()
                                   Next
                               End Sub
        timer.Start()
        Answerers.Add(timer)
        Return messages
    End Function

    Public Sub StopAnswering()
        Answerers.ForEach(Sub(timer) timer.Dispose())
        Answerers.Clear()
    End Sub

    Private Function FindField(type As Type, name As String) As FieldInfo
        While type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
    End Function

    ''' <summary>
    ''' The lines of the newest file in a folder, read while the program may still hold it open.
    ''' </summary>
    Public Function NewestFileLines(folder As String) As String()
        Dim newest = New DirectoryInfo(folder).GetFiles().OrderBy(Function(f) f.LastWriteTimeUtc).Last()
        Using reader As New StreamReader(New FileStream(newest.FullName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function
End Module

''' <summary>
''' Each test starts in the desktop folder, as the parts are started, has its message boxes answered
''' (their texts in Messages) and closes every window it opened.
''' </summary>
Public MustInherit Class WindowTest
    Protected Messages As List(Of String)

    <SetUp>
    Public Sub EnterTheDesktop()
        Environment.CurrentDirectory = UI.Desktop
        Messages = UI.AnswerMessageBoxes()
    End Sub

    <TearDown>
    Public Sub CloseAll()
        UI.StopAnswering()
        For Each message In Messages
            Console.WriteLine("Message box: " & message)
        Next
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Close()
            window.Dispose()
        Next
        UI.Pump()
        ' A closed window keeps its export files open, and the next window names its own by the
        ' second it is made in.
        Threading.Thread.Sleep(1000 - DateTime.Now.Millisecond)
    End Sub

    ''' <summary>
    ''' Closes every window, as quitting the program does, and goes on with the test.
    ''' </summary>
    Protected Sub Quit()
        CloseAll()
        EnterTheDesktop()
    End Sub
End Class
