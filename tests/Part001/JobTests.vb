Imports System.Net

''' <summary>
''' One test for each job of part 001's window, used as a user uses it.
''' </summary>
<TestFixture>
Public Class JobTests
    Inherits WindowTest

    ''' <summary>
    ''' Fills the General, eBay, item specifics and Reverb tabs for an alto saxophone, tab by tab,
    ''' opens the template browser and ends on the Photos tab.
    ''' </summary>
    Friend Shared Sub FillSaxophone(sku As String)
        ' Fields are filled in the order a user would fill them, because each tab change runs that
        ' tab's handling on the values set before it.
        UI.Start(Form1)
        Form1.txtSKU.Text = sku
        Form1.txtName.Text = "Conn 6M Alto Saxophone"
        Form1.txtDescription.BodyHTML = "<p>A fine horn</p>"
        Form1.cmbCategory.SelectedItem = "Saxophones"
        ' The price must be set before the eBay tab is entered. That tab's handler copies the
        ' price, and it shows a message and stops when the price is empty.
        Form1.txtWebsitePrice.Text = "2000"
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        ' The handler drops the first five characters, so this picks the "Used" condition text and
        ' the Excellent Reverb condition.
        Form1.cmbeBayCondition.SelectedItem = "3000 Used"
        Form1.TabControl1.SelectedTab = Form1.TabPage3
        Form1.txtBrand.Text = "Conn"
        Form1.txtModel.Text = "6M"
        ' Entering this tab copies make, model, price and title, as
        ' EnteringTheReverbTabCopiesMakeModelPriceAndTitle checks.
        Form1.TabControl1.SelectedTab = Form1.TabPage4
        Form1.TabControl1.SelectedTab = Form1.TabPage1
        ' Opens the template browser, which the later tests read through aform2.
        Form1.Button2.PerformClick()
        Form1.TabControl1.SelectedTab = Form1.TabPage5
        UI.Pump()
    End Sub

    <Test>
    Public Sub LeavingTheSkuShowsThePricePaidAndSearchesTheTemplates()
        ' A price file line holds the SKU, a description and the price paid, separated by tabs.
        ' The price is shown exactly as written.
        File.WriteAllText(Path.Combine(UI.Desktop, "Prices", "paid.txt"), "SAX1-B" & vbTab & "alto" & vbTab & "1234.50" & vbLf)
        UI.Start(Form1)
        ' Focus moves to the SKU box and then away from it, so the SKU's leave handling runs with
        ' the new text, as when a user tabs out.
        Form1.txtSKU.Focus()
        Form1.txtSKU.Text = "SAX1-B"
        Form1.txtName.Focus()
        UI.Pump()
        Assert.AreEqual("You paid $1234.50", Form1.lblPrices.Text)
        ' The template search box gets the SKU up to the hyphen: SAX1-B gives SAX1.
        Assert.AreEqual("SAX1", Form1.aform2.TextBox1.Text)
    End Sub

    <Test>
    Public Sub ChoosingACategoryFillsTheMarketplaceFields()
        UI.Start(Form1)
        Form1.cmbCategory.SelectedItem = "Tubas/Sousaphones"
        ' One general category fills the website, eBay, eBay store and Reverb fields at once.
        Assert.AreEqual("Tubas", Form1.cmbWebsiteCategories.Text)
        Assert.AreEqual("Tubas~179015", Form1.cmbeBayCategory.Text)
        Assert.AreEqual("Tubas~13737978", Form1.cmbeBayStoreCategory.Text)
        Assert.AreEqual("Band and Orchestra - Tubas", Form1.cmbReverbCategory.Text)
        Assert.AreEqual("2844~Tubas", Form1.cmbReverbShippingPolicy.Text)
        ' Select Photos and Create Only Files set the same values again through FillCategoryFields.
        Form1.cmbCategory.SelectedItem = "Alto/Tenor/Baritone Horns"
        Assert.AreEqual("Euphonia~13737979", Form1.cmbeBayStoreCategory.Text)
        Form1.FillCategoryFields()
        Assert.AreEqual("Euphonia~13737979", Form1.cmbeBayStoreCategory.Text)
        ' A category with no Reverb category leaves that field empty, both on selection and when
        ' FillCategoryFields runs again.
        Form1.cmbCategory.SelectedItem = "Cellos"
        Assert.AreEqual("Other Items~4578835017", Form1.cmbeBayStoreCategory.Text)
        Assert.AreEqual("", Form1.cmbReverbCategory.Text)
        Form1.FillCategoryFields()
        Assert.AreEqual("Other Items~4578835017", Form1.cmbeBayStoreCategory.Text)
        Assert.AreEqual("", Form1.cmbReverbCategory.Text)
    End Sub

    <Test>
    Public Sub EnteringTheReverbTabCopiesMakeModelPriceAndTitle()
        FillSaxophone("REV1")
        ' The brand is mapped to its Reverb make rather than copied as typed.
        Assert.AreEqual("C.G. Conn", Form1.txtReverbMake.Text)
        Assert.AreEqual("6M", Form1.txtReverbModel.Text)
        ' 2200 is the 2000 website price raised by a tenth, the same figure the eBay tab computes.
        Assert.AreEqual("2200", Form1.txtReverbPrice.Text)
        Assert.AreEqual("Conn 6M Alto Saxophone", Form1.txtReverbTitle.Text)
    End Sub

    <Test>
    Public Sub TheChosenFoldersGoIntoTheSettingsAndStay()
        UI.Start(Form1)
        Form1.FolderBrowserDialog1.SelectedPath = Path.Combine(UI.Desktop, "Prices")
        ' The dialog is answered as soon as it opens; otherwise the modal dialog would block the
        ' click below.
        UI.WhenModal(Sub() UI.PressDialogButton(Form1.FolderBrowserDialog1, "okButton"))
        Form1.Button4.PerformClick()
        ' What the program does on exit, then what the next start reads: the folders that were not
        ' chosen, and the lists, keep their values.
        My.Settings.Save()
        ' A fresh settings object reads what Save wrote, as the next start of the program would.
        Dim restarted As New My.MySettings()
        Assert.AreEqual(Path.Combine(UI.Desktop, "Prices"), restarted.PricesDirectory)
        Assert.AreEqual("Templates", restarted.TemplateDirectory)
        Assert.AreEqual("RawItems", restarted.RawItemDirectory)
        Assert.Contains("Saxophones", restarted.GeneralCategories)
    End Sub

    <Test>
    Public Sub TheTemplateBrowserListsSearchesAndFillsTheWindow()
        ' A raw item line holds the SKU, the name, a third field and the description. The browser
        ' lists the item as the name, a comma, then the SKU.
        File.WriteAllText(Path.Combine(UI.Desktop, "RawItems", "items.txt"),
                          "R100" & vbTab & "Selmer alto sax" & vbTab & "x" & vbTab & "<p>Raw alto</p>" & vbLf)
        FillSaxophone("BROWSE1")
        Form1.txtTemplateName.Text = "Browse Alto"
        Form1.btnSaveTemplate.PerformClick()
        Dim browser = Form1.aform2
        Assert.IsTrue(browser.Visible)
        Assert.Contains("Browse Alto", browser.ListBox1.Items)
        Assert.Contains("Selmer alto sax,R100", browser.ListBox2.Items)

        ' A single click shows the raw item's description. A double click copies its name and
        ' description into the main window.
        browser.ListBox2.SelectedItem = "Selmer alto sax,R100"
        UI.Raise(browser.ListBox2, "OnClick")
        Assert.AreEqual("<p>Raw alto</p>", browser.TextBox4.Text)
        UI.Raise(browser.ListBox2, "OnDoubleClick")
        Assert.AreEqual("Selmer alto sax", Form1.txtName.Text)
        Assert.AreEqual("<p>Raw alto</p>", Form1.txtDescription.BodyHTML)

        ' The brand is cleared first, so the assertion below proves that double-clicking the
        ' template restores it.
        Form1.txtBrand.Text = ""
        browser.ListBox1.SelectedItem = "Browse Alto"
        UI.Raise(browser.ListBox1, "OnDoubleClick")
        Assert.AreEqual("Conn", Form1.txtBrand.Text)
        Assert.AreEqual("Conn 6M Alto Saxophone", Form1.txtName.Text)
        Assert.AreEqual("3000 Used", Form1.cmbeBayCondition.Text)
    End Sub

    <Test>
    Public Sub SavingATemplateWritesItAndListsIt()
        FillSaxophone("TPL1")
        ' The template name defaults to the SKU. A typed name replaces it and becomes the file
        ' name, with the .xtp extension.
        Assert.AreEqual("TPL1", Form1.txtTemplateName.Text)
        Form1.txtTemplateName.Focus()
        Form1.txtTemplateName.Text = "My own name"
        Form1.btnSaveTemplate.Focus()
        Form1.btnSaveTemplate.PerformClick()
        Assert.IsTrue(File.Exists(Path.Combine(UI.Desktop, "Templates", "My own name.xtp")))
        Assert.Contains("My own name", Form1.aform2.ListBox1.Items)
    End Sub

    <Test>
    Public Sub SelectingPhotosUploadsThemAndWritesTheFiles()
        ' A time-based SKU gives each run its own remote folder and its own output rows.
        Dim sku = "PH" & DateTime.Now.ToString("HHmmssfff")
        Dim photos = Path.Combine(UI.Desktop, "photos")
        ' An earlier photo of the same name has already been moved aside.
        Directory.CreateDirectory(Path.Combine(photos, "MovedOriginals"))
        File.WriteAllText(Path.Combine(photos, "MovedOriginals", "front.jpg"), "earlier")
        Dim files As New List(Of String)
        For Each name In {"front", "back", "bell"}
            Dim photo = Path.Combine(photos, name & ".jpg")
            ' Each photo is a 20 by 20 pixel image saved as JPEG, so every file is a real picture.
            Using picture As New Bitmap(20, 20)
                picture.Save(photo, Imaging.ImageFormat.Jpeg)
            End Using
            files.Add(photo)
        Next
        FillSaxophone(sku)
        UI.WhenModal(Sub() UI.ChooseFiles(Form1.OpenFileDialog1, files))
        Form1.btnSelect24Photos.PerformClick()
        UI.Pump()

        Dim chooser = Form1.photoChooser
        Assert.AreEqual(3, chooser.ListView1.Items.Count)
        ' Selecting only the third photo makes it the primary one. Form3's button passes the other
        ' two as non-primary and the selected one as primary.
        chooser.ListView1.Items(2).Selected = True
        chooser.Button1.PerformClick()
        ' The upload runs on BackgroundWorker1, so the test keeps pumping window messages until
        ' the worker finishes, and only then checks the results.
        While Form1.BackgroundWorker1.IsBusy
            UI.Pump()
            Threading.Thread.Sleep(50)
        End While

        Assert.IsTrue(File.Exists(Path.Combine(photos, "MovedOriginals", "bell.jpg")))
        ' Uploaded originals are moved into MovedOriginals, so nothing is left under their old
        ' names.
        Assert.IsFalse(File.Exists(files(0)))
        Assert.AreEqual("earlier", File.ReadAllText(Path.Combine(photos, "MovedOriginals", "front.jpg")))
        Assert.IsTrue(File.Exists(Path.Combine(photos, "MovedOriginals", "front(1).jpg")))
        Dim listing As FtpWebRequest = WebRequest.Create("ftp://www.webhost.example/www/music-shop/Pics/" & sku & "/")
        listing.Method = WebRequestMethods.Ftp.ListDirectory
        listing.Credentials = New NetworkCredential("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
        Using reader As New StreamReader(listing.GetResponse().GetResponseStream())
            Dim uploaded = reader.ReadToEnd()
            ' Uploaded pictures are renamed to the SKU followed by a number, 1 to 3 for three
            ' photos.
            For n = 1 To 3
                StringAssert.Contains(sku & n & ".jpg", uploaded)
            Next
        End Using
        StringAssert.EndsWith("upload complete.", Form1.Text)

        Dim properties = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties"))
        StringAssert.StartsWith("ProductId", properties(0))
        StringAssert.StartsWith(sku & vbTab & sku & vbTab, properties.Last())
        Dim images = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Images"))
        ' The primary photo, uploaded as number 3, is written first, as the default image at
        ' position 1. The non-primary rows follow with FALSE flags.
        Assert.AreEqual(sku & ",,https://www.music-shop.example/Pics/" & sku & "/" & sku & "3.jpg,TRUE,TRUE,FALSE,1,,,,,,", images(images.Length - 3))
        StringAssert.StartsWith(sku & ",,https://www.music-shop.example/Pics/" & sku & "/" & sku & "1.jpg,FALSE,FALSE,FALSE,", images(images.Length - 2))
        Dim specifics = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Specifics"))
        ' The specifics for one item take 13 rows, ending with For Instrument. Brand is the first
        ' of them.
        Assert.AreEqual(sku & ",Brand,Conn,,", specifics(specifics.Length - 13))
        Assert.AreEqual(sku & ",For Instrument,,,", specifics.Last())
    End Sub

    <Test>
    Public Sub CreatingOnlyFilesWritesAPropertiesRowAndTheSpecifics()
        FillSaxophone("FILES1")
        ' Button1 writes the output files without the photo upload step.
        Form1.Button1.PerformClick()
        Dim properties = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties"))
        Dim row = properties.Last().Split(vbTab)
        Assert.AreEqual("FILES1", row(0))
        ' A properties row must have exactly as many tab-separated fields as the header.
        Assert.AreEqual(properties(0).Split(vbTab).Length, row.Length)
        StringAssert.Contains("5c89d4ef-7652-4f89-b766-bb257e746099", properties.Last())
        ' The row points at a logo picture named after the brand.
        StringAssert.Contains("Logos/Conn.jpg", properties.Last())
        Dim specifics = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Specifics"))
        ' The model goes into the MPN row, the third of the 13 specifics rows.
        Assert.AreEqual("FILES1,MPN,6M,,", specifics(specifics.Length - 11))
        ' A cello, which has no Reverb shipping policy, that is not listed on eBay: no eBay price
        ' or condition.
        Quit()
        ' A new window that never enters the eBay tab leaves the eBay price and condition empty.
        ' The row must still keep the header's column count.
        UI.Start(Form1)
        Form1.txtSKU.Text = "FILES2"
        Form1.cmbCategory.SelectedItem = "Cellos"
        Form1.TabControl1.SelectedTab = Form1.TabPage5
        Form1.Button1.PerformClick()
        row = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties")).Last().Split(vbTab)
        Assert.AreEqual(properties(0).Split(vbTab).Length, row.Length)
    End Sub

    <Test>
    Public Sub LeavingTheGeneralTabCleansTheDescription()
        UI.Start(Form1)
        Form1.txtWebsitePrice.Text = "100"
        ' Leaving the General tab turns the tab character into a space and drops the line break,
        ' giving <p>One, two</p><p>three</p>.
        Form1.txtDescription.BodyHTML = "<p>One," & vbTab & "two</p>" & vbCrLf & "<p>three</p>"
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        UI.Pump()
        Assert.AreEqual("<p>One, two</p><p>three</p>", Form1.txtDescription.BodyHTML)

        Form1.TabControl1.SelectedTab = Form1.TabPage1
        ' In the mode RadioButton2 selects, leaving the description box also removes commas: "One,
        ' two" becomes "One two".
        Form1.RadioButton2.Checked = True
        Form1.txtDescription.Focus()
        Form1.txtName.Focus()
        UI.Pump()
        Assert.AreEqual("<p>One two</p><p>three</p>", Form1.txtDescription.BodyHTML)
    End Sub
End Class
