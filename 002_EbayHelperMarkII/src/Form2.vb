' Builds the list of item templates after bringing local template files up to date from a web
' server. On load it reads the server's name,date list and the local TemplatesList.txt into two
' sorted lists. It then downloads each template that is missing locally or has a newer server
' date. Next it deserializes every .xtp file in the desktop Templates folder into ItemTemplates
' and the list box. ReloadTemplates repeats only that last step, and double-clicking a listed name
' copies that template into Form1's controls.
Imports System.IO
Imports System.Net
Imports System.Xml.Serialization
Imports BaiqiSoft.HtmlEditorControl


Public Class Form2
    ''' <summary>
    ''' Keyed by TemplateName, the same strings the list box shows, which is how the double-click
    ''' handler finds a template. It is created in Load, so ReloadTemplates needs Load to have run
    ''' first.
    ''' </summary>
    Public ItemTemplates As SortedList(Of String, Template)
    Private ServerTemplateDates As New SortedList
    ''' <summary>
    ''' Holds each name with its local date string. DownloadTemplate overwrites an entry with the
    ''' server's date once the new file is written.
    ''' </summary>
    Friend ClientTemplateDates As New SortedList
    ''' <summary>
    ''' Templates are listed from this desktop folder, while DownloadTemplate writes under
    ''' My.Settings.TemplateDirectory. A download is listed only when both paths name the same
    ''' folder.
    ''' </summary>
    Private TemplatesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Templates"
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ItemTemplates = New SortedList(Of String, Template)

        Dim downloader As New WebClient()
        Dim serverList As String = ""
        ' The reader is constructed outside both Try blocks, so failing to open the file aborts
        ' Load before anything is compared or downloaded.
        Dim reader As New System.IO.StreamReader(My.Settings.TemplateDirectory & "\TemplatesList.txt")

        Try
            ' A server that cannot be reached leaves its list empty, so nothing is downloaded and
            ' the templates on the desktop are still listed.
            serverList = downloader.DownloadString("http://templates.example/ItemTemplates/TemplatesList.txt")
            ' Each line is name,date, ended by CR LF or LF. A line with no comma or a repeated name
            ' ends the loop, and the entries added before it are kept.
            For Each value In serverList.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                ' Only the first two pieces are read: a line such as name,date,extra stores name
                ' with date and drops extra.
                Dim detail As String() = value.Split(",")
                ServerTemplateDates.Add(detail(0), detail(1))
            Next
        Catch ex As Exception

        End Try
        ' The local file must exist, and every line must be name,date with unique names, because
        ' no Catch surrounds this loop. The file is closed either way.
        Try
            While reader.EndOfStream = False
                Dim detail As String() = reader.ReadLine.Split(",")
                ClientTemplateDates.Add(detail(0), detail(1))
            End While
        Finally
            reader.Close()
        End Try
        reader = Nothing
        GC.Collect()

        Dim templatename As String
        Dim sdate As Date
        Dim clientdate As Date
        ' Keys come in the list's sorted order, so downloads run in that order. DownloadTemplate
        ' changes only ClientTemplateDates, so enumerating the server keys stays valid.
        For Each templatename In ServerTemplateDates.Keys
            If ClientTemplateDates.ContainsKey(templatename) = False Then
                DownloadTemplate(templatename)
            Else
                ' Both stored values are strings, converted to Date by late binding with the
                ' current culture. A value that does not parse throws here, and this method does
                ' not catch it.
                sdate = ServerTemplateDates.Item(templatename)
                clientdate = ClientTemplateDates.Item(templatename)
                ' Only a strictly newer server date triggers a download. Equal or older dates keep
                ' the local file, and names found only in the local list are left alone.
                If sdate > clientdate Then
                    DownloadTemplate(templatename)
                End If
            End If
        Next

        Dim Serializer As New XmlSerializer(GetType(Template))
        For Each templatefile In Directory.GetFiles(TemplatesPath)
            ' The file's own extension is compared case-sensitively.
            If Path.GetExtension(templatefile) = ".xtp" Then
                Try
                    ' FileMode.Open with no access argument asks for read and write access, so a
                    ' read-only or locked file fails and is reported by the Catch.
                    Using readfile As New FileStream(templatefile, FileMode.Open)
                        Dim loadedtemplate As Template = Serializer.Deserialize(readfile)
                        ' Add throws for a TemplateName already loaded or one that is Nothing. The
                        ' Catch reports the file, and because the list box line is then skipped,
                        ' ItemTemplates and ListBox1 stay in step.
                        ItemTemplates.Add(loadedtemplate.TemplateName, loadedtemplate)
                        ListBox1.Items.Add(loadedtemplate.TemplateName)
                    End Using
                Catch ex As Exception
                    MsgBox("Error in Template " & templatefile)
                End Try
            End If
        Next
        ' Places this form against Form1's right edge at the same top: with Form1 at X 100 and
        ' width 800, this form's X becomes 900.
        Location = New Point((Form1.Location.X + Form1.Width), Form1.Location.Y)
    End Sub

    ''' <summary>
    ''' Clears both collections first, so the list box and ItemTemplates show exactly the .xtp files
    ''' now in TemplatesPath. The server is not contacted and neither date list changes.
    ''' </summary>
    Friend Sub ReloadTemplates()
        ItemTemplates.Clear()
        ListBox1.Items.Clear()
        Dim Serializer As New XmlSerializer(GetType(Template))
        For Each templatefile In Directory.GetFiles(TemplatesPath)
            If Path.GetExtension(templatefile) = ".xtp" Then
                Try
                    Using readfile As New FileStream(templatefile, FileMode.Open)
                        Dim loadedtemplate As Template = Serializer.Deserialize(readfile)
                        ItemTemplates.Add(loadedtemplate.TemplateName, loadedtemplate)
                        ListBox1.Items.Add(loadedtemplate.TemplateName)
                    End Using
                Catch ex As Exception
                    MsgBox("Error in Template " & templatefile)
                End Try
            End If
        Next
    End Sub

    Private Sub DownloadTemplate(filename As String)
        ' The trailing separator keeps a sibling folder such as "Templates2" from passing the
        ' prefix test. A name such as "..\x" that resolves outside the folder is dropped without
        ' downloading. Both paths are joined with the system's own separator.
        Dim templatefolder As String = Path.GetFullPath(My.Settings.TemplateDirectory) + Path.DirectorySeparatorChar
        If Not Path.GetFullPath(Path.Combine(My.Settings.TemplateDirectory, filename + ".xtp")).StartsWith(templatefolder, StringComparison.OrdinalIgnoreCase) Then
            Exit Sub
        End If
        ' The template is fetched whole before the old file is removed, so a failed download keeps
        ' the local copy and its date, and the next load tries again.
        Dim downloader As WebClient = New WebClient()
        Dim downloaded As Byte()
        Try
            ' Only a WebException is caught; any other failure during the download propagates to
            ' Load.
            downloaded = downloader.DownloadData("Http://templates.example/ItemTemplates/" + filename + ".xtp")
        Catch ex As WebException
            Exit Sub
        End Try
        If System.IO.File.Exists(My.Settings.TemplateDirectory + "\" + filename + ".xtp") Then
            System.IO.File.Delete(My.Settings.TemplateDirectory + "\" + filename + ".xtp")
        End If
        File.WriteAllBytes(My.Settings.TemplateDirectory + "\" + filename + ".xtp", downloaded)
        ' Indexer assignment adds the name if new or replaces its date, so this cannot raise the
        ' duplicate-key error that Add can in Load.
        ClientTemplateDates(filename) = ServerTemplateDates(filename)

    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim selectedtemplate As Template = Me.ItemTemplates.Item(ListBox1.SelectedItem.ToString)
        Form1.txtTemplateName.Text = selectedtemplate.TemplateName
        Form1.txtBodyMaterial.Text = selectedtemplate.BodyMaterial
        Form1.txtBellMaterial.Text = selectedtemplate.BellMaterial
        Form1.txtBrand.Text = selectedtemplate.Brand
        Form1.cmbCategory.Text = selectedtemplate.Category
        Form1.txtDescription.BodyHTML = selectedtemplate.Description
        Form1.cmbeBayCategory.Text = selectedtemplate.EbayCategory
        Form1.txteBayConditionDescription.Text = selectedtemplate.EbayConditionDescription
        Form1.txteBayDescription.Text = selectedtemplate.EbayDescription
        Form1.chkeBayEnabled.Checked = selectedtemplate.EbayEnabled
        Form1.txteBayPrice.Text = selectedtemplate.EbayPrice
        Form1.cmbeBayShippingPolicy.Text = selectedtemplate.EbayShippingPolict
        Form1.cmbeBayStoreCategory.Text = selectedtemplate.EbayStoreCategory
        Form1.txtTitle.Text = selectedtemplate.EbayTitle
        Form1.cmbExperienceLevel.Text = selectedtemplate.ExperienceLevel
        Form1.cmbFinish.Text = selectedtemplate.Finish
        Form1.txtFinishMaterial.Text = selectedtemplate.FinishMaterial
        Form1.txtForInstrument.Text = selectedtemplate.ForInstrument
        Form1.txtHeadjointMaterial.Text = selectedtemplate.HeadjointMaterial
        Form1.chkHistoric.Checked = selectedtemplate.Historic
        Form1.txtInstrument.Text = selectedtemplate.Instrument
        Form1.txtKey.Text = selectedtemplate.Key
        Form1.chkMAP.Checked = selectedtemplate.MAP
        Form1.txtModel.Text = selectedtemplate.Model
        Form1.txtName.Text = selectedtemplate.ProductName
        Form1.cmbReverbCategory.Text = selectedtemplate.ReverbCategory
        Form1.cmbReverbCondition.Text = selectedtemplate.ReverbCondition
        ' ReverbEnabled is a String property, so its text is converted to Boolean here; the other
        ' check boxes take Boolean properties directly.
        Form1.chkReverbEnabled.Checked = selectedtemplate.ReverbEnabled
        Form1.txtReverbFinish.Text = selectedtemplate.ReverbFinish
        Form1.txtReverbMake.Text = selectedtemplate.ReverbMake
        Form1.txtReverbModel.Text = selectedtemplate.ReverbModel
        Form1.txtReverbPrice.Text = selectedtemplate.ReverbPrice
        Form1.cmbReverbShippingPolicy.Text = selectedtemplate.ReverbShippingPolicy
        Form1.txtReverbTitle.Text = selectedtemplate.ReverbTitle
        Form1.txtSetIncludes.Text = selectedtemplate.SetIncludes
        Form1.txtType.Text = selectedtemplate.Type
        Form1.cmbWebsiteCategories.Text = selectedtemplate.WebsiteCategory
        Form1.chkWebsiteEnabled.Checked = selectedtemplate.WebsiteEnabled
        Form1.txtWebsitePrice.Text = selectedtemplate.WebsitePrice
        ' Only this assignment is guarded: any exception from setting the condition text is
        ' ignored, and every field set above keeps its new value.
        Try

            Form1.cmbeBayCondition.Text = selectedtemplate.EbayCondition
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ListBox2_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Function Search(searchterm As String, startinglist As SortedList(Of String, String)) As SortedList(Of String, String)
    End Function

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub TextBox2_KeyUp(sender As Object, e As KeyEventArgs)


    End Sub
    Private Sub TextBox1_KeyUp(sender As Object, e As KeyEventArgs)

    End Sub
End Class
