Imports System.IO
Imports System.Net
Imports System.Xml.Serialization

Public Class Form1
    ''' <summary>
    ''' Root folder for downloaded templates and the rewritten TemplatesList.txt: a "Templates"
    ''' folder on the current user's desktop. Its existence decides at construction whether the
    ''' first full download runs.
    ''' </summary>
    Dim TemplatesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Templates"
    Dim Prices As New SortedList(Of String, String)

    ''' <summary>
    ''' The Form2 instance created and shown in Form1_Load. The save and download handlers use its
    ''' ItemTemplates, ListBox1, ClientTemplateDates and ReloadTemplates, so it is Nothing until
    ''' Load has run.
    ''' </summary>
    Public aform2 As Form2

    ''' <summary>
    ''' Sets up the HTML description editor and its toolbars, then downloads every template if the
    ''' templates folder is missing. This runs before Form1_Load, so the download happens before
    ''' aform2 exists.
    ''' </summary>
    Public Sub New() 'Constructor

        ' This call is required by the designer.
        InitializeComponent()

        'MS HTML Editor Set up
        txtDescription.LicenseKey = "YOUR_LICENSE_KEY"
        txtDescription.ShowEditorModeToolbar = True
        txtDescription.ShowFormattingToolbar = True
        txtDescription.ShowStandardToolbar = True
        ' The editor's LostFocus is wired here by AddHandler because txtDescription_LostFocus has
        ' no Handles clause.
        AddHandler txtDescription.LostFocus, AddressOf txtDescription_LostFocus


        ' The folder is checked, not its contents, so an existing but empty Templates folder skips
        ' the download. Button1 can still run it later.
        If Not Directory.Exists(TemplatesPath) Then
            InitializeAndDownloadAllTemplates()
        End If

    End Sub


    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub InitializeAndDownloadAllTemplates()
        ' The folder must exist before DownloadAllTemplates writes into it, because
        ' File.WriteAllBytes and File.AppendAllText do not create directories.
        Directory.CreateDirectory(TemplatesPath)
        DownloadAllTemplates()
    End Sub

    ''' <summary>
    ''' Fetches the server's template list, saves it, then reads it one line at a time and downloads
    ''' each named ".xtp" file into the templates folder. A small progress form stays open during
    ''' the work. Everything runs synchronously on the calling thread.
    ''' </summary>
    Private Sub DownloadAllTemplates()

        Dim FileDownloader1 As New WebClient
        ' The list and each template are fetched whole before their file is written, so a failed
        ' download keeps the desktop's copy. Without the server's list, as when the server cannot
        ' be reached, nothing is downloaded, and an empty list is made where there is none.
        Dim list As Byte()
        Try
            list = FileDownloader1.DownloadData("Http://www.templates-host.example/ItemTemplates/TemplatesList.txt")
        Catch ex As WebException
            File.AppendAllText(TemplatesPath & "\TemplatesList.txt", "")
            Exit Sub
        End Try
        ' The downloaded list replaces the local copy. It uses the same "name,date" lines that
        ' btnSaveTemplate_Click writes and uploads.
        File.WriteAllBytes(TemplatesPath & "\TemplatesList.txt", list)
        ' The list is read back from My.Settings.TemplateDirectory, while it was written under
        ' TemplatesPath. Both paths must point to the same folder for the freshly downloaded list
        ' to be the one read.
        Using sreader As New StreamReader(My.Settings.TemplateDirectory & "\TemplatesList.txt")
            Dim form4 As New Form4
            form4.Show()
            While Not sreader.EndOfStream
                ' Only the first comma-separated field, the template name, is used. A line
                ' "Flute1,3/4/2021" gives results(0) = "Flute1", and the file fetched is
                ' "Flute1.xtp".
                Dim results() As String = sreader.ReadLine.Split(",")
                FileDownloader1.Credentials = New NetworkCredential("ftp_user", "YOUR_FTP_PASSWORD")
                ' The name comes from the server's list, so it is resolved against the templates
                ' folder first. A name that would land outside the folder returns Nothing and is
                ' skipped without a download.
                Dim localFile As String = ResolveInFolder(TemplatesPath, results(0) & ".xtp")
                If localFile IsNot Nothing Then
                    ' A template missing from the server is skipped, and the rest still download.
                    Try
                        File.WriteAllBytes(localFile, FileDownloader1.DownloadData("Http://www.templates-host.example/ItemTemplates/" & results(0) & ".xtp"))
                    Catch ex As WebException
                    End Try
                End If
                ' The bar advances one step per list line and resets to 0 when it reaches Maximum.
                ' If Maximum is 10, the tenth line brings it to 10 and it starts over, so lists
                ' longer than Maximum cycle the bar rather than overflow it.
                form4.ProgressBar1.Value += 1
                If form4.ProgressBar1.Value = form4.ProgressBar1.Maximum Then
                    form4.ProgressBar1.Value = 0
                End If
            End While

            ' Closes the progress form after the last line, including when the list is empty and
            ' the loop never runs.
            form4.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the full path of fileName inside baseFolder, or Nothing if the combined path
    ''' resolves outside it.
    ''' </summary>
    Private Shared Function ResolveInFolder(baseFolder As String, fileName As String) As String
        Dim basePath As String = Path.GetFullPath(baseFolder)
        ' GetFullPath collapses ".." segments, so "..\x.xtp" under "C:\Desk\Templates" becomes
        ' "C:\Desk\x.xtp". A rooted fileName replaces the base in Path.Combine and is then
        ' rejected by the prefix test.
        Dim fullPath As String = Path.GetFullPath(Path.Combine(basePath, fileName))
        ' The trailing separator stops a sibling folder such as "C:\Desk\Templates2\x.xtp" from
        ' passing the prefix test for "C:\Desk\Templates".
        If Not basePath.EndsWith(Path.DirectorySeparatorChar) Then
            basePath &= Path.DirectorySeparatorChar
        End If
        ' The comparison ignores case, in line with case-insensitive Windows paths.
        ' "C:\DESK\TEMPLATES\a.xtp" therefore counts as inside "C:\Desk\Templates\".
        If fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Return fullPath
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Moves the form to the top-left corner and fills each category, condition and shipping-policy
    ''' combo box from its user-settings string collection, in settings order. It then creates and
    ''' shows Form2, which the template handlers depend on.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Location = New Point(0, 0)

        For Each category As String In My.Settings.GeneralCategories
            cmbCategory.Items.Add(category)
        Next

        For Each condition As String In My.Settings.eBayConditions
            cmbeBayCondition.Items.Add(condition)
        Next

        For Each category As String In My.Settings.eBayCategories
            cmbeBayCategory.Items.Add(category)
        Next
        For Each category As String In My.Settings.eBayStoreCategories
            cmbeBayStoreCategory.Items.Add(category)
        Next

        For Each categories As String In My.Settings.WebsiteCategories
            cmbWebsiteCategories.Items.Add(categories)
        Next

        For Each item As String In My.Settings.ReverbCategories
            cmbReverbCategory.Items.Add(item)
        Next

        For Each policy As String In My.Settings.eBayShippingPolicies
            cmbeBayShippingPolicy.Items.Add(policy)
        Next
        For Each policy As String In My.Settings.ReverbShippingPolicies
            cmbReverbShippingPolicy.Items.Add(policy)
        Next

        aform2 = New Form2
        aform2.Show()

    End Sub


    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebsiteEnabled.CheckedChanged

    End Sub


    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Sub FillCategoryFields()
    End Sub


    Private Sub btnSelect24Photos_Click(sender As Object, e As EventArgs)

    End Sub

    Friend Sub UploadImagesAndCreateFiles(nonselecteditems As List(Of String), selecteditems As List(Of String))

    End Sub

    Private Function GetMovedAddress(address As String) As String

    End Function

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub

    Sub InitializeFiles()


    End Sub

    Function CreateWebsiteCategories(chosenfield As String) As String


    End Function


    Sub WriteProperties()

    End Sub


    Sub Writeimages(images() As String, otherimages() As String)


    End Sub

    Sub WriteSpecifics()

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged

        ' Maps the general category to defaults for the website, eBay, eBay store and Reverb
        ' fields. Matching is exact and case-sensitive, so text that matches no case leaves all
        ' fields unchanged. Several values are a label and a number joined by "~", and they are
        ' set as Text whether or not they appear in the combo's items.
        Select Case cmbCategory.Text

            Case "Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = "Woodwind Parts And Accessories~47097"
                cmbeBayStoreCategory.Text = "Other Items~4578835017"
                cmbReverbCategory.Text = "Band And Orchestra - Woodwind Accessories"
                cmbReverbShippingPolicy.Text = "2836~Woodwind Accessories"

            Case "Alto/Tenor/Baritone Horns"

                cmbWebsiteCategories.Text = "Euphoniums"
                cmbeBayCategory.Text = "Baritones~179014"
                cmbeBayStoreCategory.Text = "Euphonia~13737979"
                cmbReverbCategory.Text = "Band And Orchestra - Baritone"
                cmbReverbShippingPolicy.Text = "2851~Euphoniums"

            Case "Bassoons"

                cmbWebsiteCategories.Text = "Bassoons"
                cmbeBayCategory.Text = "Bassoons~16227"
                cmbeBayStoreCategory.Text = "Bassoons~13737982"
                cmbReverbCategory.Text = "Band And Orchestra - Bassoons"
                cmbReverbShippingPolicy.Text = "2849~Bassoons"


            Case "Brass Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = "Brass Parts & Accessories~41398"
                cmbeBayStoreCategory.Text = "Brass Mouthpieces And Accessories~4578832017"
                cmbReverbCategory.Text = "Band And Orchestra - Brass Accessories"
                cmbReverbShippingPolicy.Text = "2852~Brass Accessories"

            ' This case and the other all-blank cases below do not touch cmbReverbShippingPolicy,
            ' so it keeps whatever an earlier selection put there.
            Case "Cable"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""

            Case "Cellos"

                cmbWebsiteCategories.Text = "Violins"
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = "Other Items~4578835017"
                cmbReverbCategory.Text = ""
                cmbReverbShippingPolicy.Text = ""
            Case "Clarinets/Basset horns"

                cmbWebsiteCategories.Text = "Bb Clarinets"
                cmbeBayCategory.Text = "Clarinets~47096"
                cmbeBayStoreCategory.Text = "Clarinets~13737977"
                cmbReverbCategory.Text = "Band And Orchestra - Clarinets"
                cmbReverbShippingPolicy.Text = "2846~Clarinets"

            Case "Euphoniums/Baritones/Tenor Horns"

                cmbWebsiteCategories.Text = "Euphoniums"
                cmbeBayCategory.Text = "Baritones~159943"
                cmbeBayStoreCategory.Text = "Euphonia~13737979"
                cmbReverbCategory.Text = "Band And Orchestra - Baritone"
                cmbReverbShippingPolicy.Text = "2851~Euphoniums"


            Case "Flutes/Piccolos"

                cmbWebsiteCategories.Text = "C Flutes"
                cmbeBayCategory.Text = "Flutes~10183"
                cmbeBayStoreCategory.Text = "Flutes~13737976"
                cmbReverbCategory.Text = "Band And Orchestra - Flutes"
                cmbReverbShippingPolicy.Text = "2845~Flutes"


            Case "French horns"

                cmbWebsiteCategories.Text = "Double French Horns"
                cmbeBayCategory.Text = "French Horns~16215"
                cmbeBayStoreCategory.Text = "French Horns~13737980"
                cmbReverbCategory.Text = "Band And Orchestra - French Horns"
                cmbReverbShippingPolicy.Text = "2842~French Horns"

            Case "Guitar Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Keyboard Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Lighting"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Merch"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Metronomes"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Misc"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Music Stands"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Musical Keyboards"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Oboes"

                cmbWebsiteCategories.Text = "Oboes"
                cmbeBayCategory.Text = "Oboes~112678"
                cmbeBayStoreCategory.Text = "Oboes~13737981"
                cmbReverbCategory.Text = "Band And Orchestra - Oboes"
                cmbReverbShippingPolicy.Text = "2847~Oboes"
            ' Uses the same five values as "Oboes". A change to one case normally needs the same
            ' change in the other.
            Case "Oboes/English Horns"

                cmbWebsiteCategories.Text = "Oboes"
                cmbeBayCategory.Text = "Oboes~112678"
                cmbeBayStoreCategory.Text = "Oboes~13737981"
                cmbReverbCategory.Text = "Band And Orchestra - Oboes"
                cmbReverbShippingPolicy.Text = "2847~Oboes"
            Case "Pianica"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Saxophones"

                cmbWebsiteCategories.Text = "Alto Saxophones"
                cmbeBayCategory.Text = "Saxophones~16231"
                cmbeBayStoreCategory.Text = "Saxophones~13737973"
                cmbReverbCategory.Text = "Band And Orchestra - Saxophones"
                cmbReverbShippingPolicy.Text = "2848~Saxophones"
            Case "String Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Trombones"

                cmbWebsiteCategories.Text = "Tenor Trombones"
                cmbeBayCategory.Text = "Trombones~16216"
                cmbeBayStoreCategory.Text = "Trombones~13737975"
                cmbReverbCategory.Text = "Band And Orchestra - Trombones"
                cmbReverbShippingPolicy.Text = "2843~Trombones"
            Case "Trumpets/Cornets/Flugelhorns"

                cmbWebsiteCategories.Text = "Bb Trumpets"
                cmbeBayCategory.Text = "Trumpets~16214"
                cmbeBayStoreCategory.Text = "Trumpets, Cornets, Flugelhorns~13737974"
                cmbReverbCategory.Text = "Band And Orchestra - Trumpets"
                cmbReverbShippingPolicy.Text = "2841~Trumpets"
            Case "Tubas/Sousaphones"

                cmbWebsiteCategories.Text = "Tubas"
                cmbeBayCategory.Text = "Tubas~179015"
                cmbeBayStoreCategory.Text = "Tubas~13737978"
                cmbReverbCategory.Text = "Band And Orchestra - Tubas"
                cmbReverbShippingPolicy.Text = "2844~Tubas"
            Case "Violas"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Violins"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Woodwind Accessories"

                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = "Woodwind Parts And Accessories~47097"
                cmbeBayStoreCategory.Text = "Woodwind Mouthpieces And Accessories~4578833017"
                cmbReverbCategory.Text = "Band And Orchestra - Woodwind Accessories"
                cmbReverbShippingPolicy.Text = "2836~Woodwind Accessories"
        End Select


    End Sub


    Function GetLogoString(Brand As String) As String

    End Function


    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        ' The fields are copied only when the tab is entered while enteredTab points elsewhere, so
        ' re-entering does not overwrite Reverb fields edited by hand.
        If enteredTab Is TabPage4 Then Return
        enteredTab = TabPage4
        Dim rbrand As String
        ' Only these two exact brand strings are renamed for Reverb. Every other brand, including
        ' different spellings or casing, is copied as typed.
        If txtBrand.Text = "Conn" Then
            rbrand = "C.G. Conn"
        ElseIf txtBrand.Text = "Selmer Paris" Then
            rbrand = "Selmer-Paris"
        Else
            rbrand = txtBrand.Text
        End If

        txtReverbMake.Text = rbrand
        txtReverbModel.Text = txtModel.Text
        ' Reverb's price starts from the eBay price field, not the website price.
        txtReverbPrice.Text = txteBayPrice.Text
        txtReverbTitle.Text = txtTitle.Text
    End Sub

    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter

    End Sub

    Private Sub txtDescription_LostFocus(sender As Object, e As EventArgs)
        ' Line breaks become spaces one kind at a time. "a" & vbCrLf & "b" becomes "a " & vbLf &
        ' "b" after the vbCr pass, finds no vbCrLf, and ends as "a  b" with two spaces.
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCr, " ")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCrLf, " ")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbLf, " ")
        ' With RadioButton2 checked, every comma in the description HTML is also removed,
        ' including commas inside tags and attributes.
        If RadioButton2.Checked = True Then
            txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(",", "")
        End If
    End Sub

    Private Sub txtBrand_LostFocus(sender As Object, e As EventArgs) Handles txtBrand.LostFocus

    End Sub

    Private Sub chkHistoric_CheckedChanged(sender As Object, e As EventArgs) Handles chkHistoric.CheckedChanged
        ' Only checking the box fills in the for-parts condition values. Unchecking it leaves them
        ' as they are.
        If chkHistoric.Checked Then
            cmbeBayCondition.Text = "7000 For parts or not working"
            txteBayConditionDescription.Text = "As this instrument is historically interesting we have chosen to not do restoration work on it and leave that to the eventual owner. Instrument will likely need pad and keywork to be playable. Please see photos for condition."
            cmbReverbCondition.Text = "Non Functioning"
        End If
    End Sub

    Private Sub TabPage1_Leave(sender As Object, e As EventArgs) Handles TabPage1.Leave

    End Sub

    Private Sub MstHtmlEditor1_HtmlChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub btnSelect24Photos_ClientSizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        aform2.ReloadTemplates()
    End Sub

    Private Sub TabPage5_Enter(sender As Object, e As EventArgs) Handles TabPage5.Enter
    End Sub

    ''' <summary>
    ''' Saves all listing fields as an XML ".xtp" template, updates Form2's in-memory list, uploads
    ''' the file by FTP, records today's date for the template, rewrites TemplatesList.txt and
    ''' uploads it too. The steps run in that order. Each upload needs its local file already
    ''' written and closed.
    ''' </summary>
    Private Sub btnSaveTemplate_Click(sender As Object, e As EventArgs) Handles btnSaveTemplate.Click
        Dim template As New Template
        'Write all data from fields into the template
        template.TemplateName = txtTemplateName.Text
        template.BodyMaterial = txtBodyMaterial.Text
        template.BellMaterial = txtBellMaterial.Text
        template.Brand = txtBrand.Text
        template.Category = cmbCategory.Text
        template.Description = txtDescription.BodyHTML
        template.EbayCondition = cmbeBayCondition.Text
        template.EbayCategory = cmbeBayCategory.Text
        template.EbayConditionDescription = txteBayConditionDescription.Text
        template.EbayDescription = txteBayDescription.Text
        template.EbayEnabled = chkeBayEnabled.Checked
        template.EbayPrice = txteBayPrice.Text
        template.EbayShippingPolict = cmbeBayShippingPolicy.Text
        template.EbayStoreCategory = cmbeBayStoreCategory.Text
        template.EbayTitle = txtTitle.Text
        template.ExperienceLevel = cmbExperienceLevel.Text
        template.Finish = cmbFinish.Text
        template.FinishMaterial = txtFinishMaterial.Text
        template.ForInstrument = txtForInstrument.Text
        template.HeadjointMaterial = txtHeadjointMaterial.Text
        template.Historic = chkHistoric.Checked
        template.Instrument = txtInstrument.Text
        template.Key = txtKey.Text
        template.MAP = chkMAP.Checked
        template.Model = txtModel.Text
        template.ProductName = txtName.Text
        template.ReverbCategory = cmbReverbCategory.Text
        template.ReverbCondition = cmbReverbCondition.Text
        template.ReverbEnabled = chkReverbEnabled.Checked
        template.ReverbFinish = txtReverbFinish.Text
        template.ReverbMake = txtReverbMake.Text
        template.ReverbModel = txtReverbModel.Text
        template.ReverbPrice = txtReverbPrice.Text
        template.ReverbShippingPolicy = cmbReverbShippingPolicy.Text
        template.ReverbTitle = txtReverbTitle.Text
        template.SetIncludes = txtSetIncludes.Text
        template.Type = txtType.Text
        template.WebsiteCategory = cmbWebsiteCategories.Text
        template.WebsiteEnabled = chkWebsiteEnabled.Checked
        template.WebsitePrice = txtWebsitePrice.Text
        ' Stores the full timestamp in the template. The list written below keeps only the short
        ' date.
        template.LastModified = Now

        Dim xser As New XmlSerializer(GetType(Template))

        ' FileMode.Create overwrites an existing template of the same name. An empty template name
        ' yields a file named just ".xtp".
        Dim writer As New System.IO.FileStream(My.Settings.TemplateDirectory & "\" & template.TemplateName & ".xtp", IO.FileMode.Create)
        xser.Serialize(writer, template)
        writer.Flush()
        writer.Close()

        Try
            ' Removing before adding keeps Dictionary.Add from throwing on an existing name and
            ' keeps one ListBox entry per name, now moved to the end. Any error here is shown in a
            ' message box, and the save still continues to the upload.
            If aform2.ItemTemplates.ContainsKey(template.TemplateName) Then
                aform2.ItemTemplates.Remove(template.TemplateName)
                aform2.ListBox1.Items.Remove(template.TemplateName)
            End If
            aform2.ItemTemplates.Add(template.TemplateName, template)
            aform2.ListBox1.Items.Add(template.TemplateName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Text = "Uploading Template"
        Dim ftpClient As New WebClient

        ftpClient.Credentials = New System.Net.NetworkCredential("ftp_user", "YOUR_FTP_PASSWORD")

        ' UploadFile blocks until done. If it throws, the method exits, and the date record and
        ' list below are not updated.
        ftpClient.UploadFile("ftp://www.ftp-host.example/www/templates-site/ItemTemplates/" & template.TemplateName & ".xtp", My.Settings.TemplateDirectory & "\" & template.TemplateName & ".xtp")
        Me.Text = "Template Uploaded"

        'Add template name and date to a 2-column csv file in the client TemplateName,Modificationdate and in a dictionary

        If aform2.ClientTemplateDates.ContainsKey(template.TemplateName) Then

            ' An existing name gets today's date. A new name is added, so the dictionary never
            ' holds a name twice.
            aform2.ClientTemplateDates(template.TemplateName) = Now.ToShortDateString

        Else

            aform2.ClientTemplateDates.Add(template.TemplateName, Now.ToShortDateString)

        End If
        'and write to csv

        Dim swriter As New StreamWriter(TemplatesPath & "\" & "TemplatesList.txt")
        ' The list file is rewritten from every entry in ClientTemplateDates as "name,date".
        ' DownloadAllTemplates reads back the first field of these lines.
        For Each item As String In aform2.ClientTemplateDates.Keys
            swriter.WriteLine(item & "," & aform2.ClientTemplateDates(item))
        Next
        swriter.Flush()
        swriter.Close()

        'upload the list to the server as well
        Dim FileLoader As New WebClient
        FileLoader.Credentials = New System.Net.NetworkCredential("ftp_user", "YOUR_FTP_PASSWORD")
        ' The server copy of the list is replaced, and the next DownloadAllTemplates run fetches
        ' this version.
        FileLoader.UploadFile("ftp://www.ftp-host.example/www/templates-site/ItemTemplates/" & "TemplatesList.txt", TemplatesPath & "\" & "TemplatesList.txt")
    End Sub

    Private Sub InitializePrices()

    End Sub

    Private Sub txtSKU_Leave(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Re-downloads the list and every template, then has Form2 reload so its list reflects the
    ''' fresh files.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DownloadAllTemplates()
        aform2.ReloadTemplates()
    End Sub
End Class
