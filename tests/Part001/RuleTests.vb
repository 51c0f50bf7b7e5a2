''' <summary>
''' The rules that part 001's jobs rest on.
''' </summary>
<TestFixture>
Public Class RuleTests
    Inherits WindowTest

    <Test>
    Public Sub WebsiteCategoriesFollowMapAndAreQuotedWhenCommaSeparated()
        UI.Start(Form1)
        ' Oboes get two website category ids and Guitars get one. Checking chkMAP keeps only the
        ' first id, so Guitars is left with none.
        Assert.AreEqual("135054147,261183001959", Form1.CreateWebsiteCategories("Oboes"))
        Assert.AreEqual("261183001959", Form1.CreateWebsiteCategories("Guitars"))
        Form1.chkMAP.Checked = True
        Assert.AreEqual("135054147", Form1.CreateWebsiteCategories("Oboes"))
        Assert.IsNullOrEmpty(Form1.CreateWebsiteCategories("Guitars"))
        Form1.chkMAP.Checked = False
        Form1.RadioButton2.Checked = True
        ' In comma mode, a list that holds a comma is wrapped in double quotes so it stays one
        ' field.
        Assert.AreEqual("""135054147,261183001959""", Form1.CreateWebsiteCategories("Oboes"))
    End Sub

    ''' <summary>
    ''' Writes one properties row and the specifics for a saxophone of this brand, in the mode that
    ''' leaving the General tab sets, and returns the properties row.
    ''' </summary>
    Private Function WriteRowsFor(brand As String) As String
        ' Only these fields are set. The eBay condition and shipping policy are put straight into
        ' their boxes rather than filled by the eBay tab's handler.
        Form1.txtBrand.Text = brand
        Form1.txtSKU.Text = "RULE1"
        Form1.txteBayPrice.Text = "200"
        Form1.cmbeBayCondition.Text = "3000 Used"
        Form1.cmbeBayShippingPolicy.Text = "Medium3000~90629424021"
        ' Selecting the Photos tab leaves the General tab, whose leave handling sets the output
        ' mode before the files are written.
        Form1.TabControl1.SelectedTab = Form1.TabPage5
        Form1.cmbCategory.Text = "Saxophones"
        Form1.FillCategoryFields()
        Form1.Button1.PerformClick()
        ' The last line of the newest properties file is the row just written.
        Return UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties")).Last()
    End Function

    Private Function SpecificsBrand() As String
        Dim specifics = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Specifics"))
        ' Brand is the first of the 13 specifics rows written for one item.
        Return specifics(specifics.Length - 13)
    End Function

    <Test>
    Public Sub BrandsAreMappedForTheWebsiteTheSpecificsAndReverb()
        UI.Start(Form1)
        ' A short brand is mapped to a longer website name, while the specifics keep the short
        ' one. The long name given as input maps back to the short one.
        StringAssert.Contains("Brand~C.G. Conn,", WriteRowsFor("Conn"))
        Assert.AreEqual("RULE1,Brand,Conn,,", SpecificsBrand())
        StringAssert.Contains("Brand~Selmer Paris,", WriteRowsFor("Selmer-Paris"))
        ' A brand with no specifics value of its own is written as Other plus the website name,
        ' quoted because the value contains a comma.
        Assert.AreEqual("RULE1,Brand,""Other, Selmer Paris"",,", SpecificsBrand())
        StringAssert.Contains("Brand~Buffet Crampon,", WriteRowsFor("Buffet"))
        Assert.AreEqual("RULE1,Brand,Buffet,,", SpecificsBrand())
        WriteRowsFor("C.G. Conn")
        Assert.AreEqual("RULE1,Brand,Conn,,", SpecificsBrand())

        Form1.txtBrand.Text = "Selmer Paris"
        Form1.TabControl1.SelectedTab = Form1.TabPage4
        UI.Pump()
        ' Reverb uses yet another spelling: the spaced name becomes hyphenated.
        Assert.AreEqual("Selmer-Paris", Form1.txtReverbMake.Text)
    End Sub

    ''' <summary>
    ''' Splits a row at the separator, keeping a quoted field whole.
    ''' </summary>
    Private Shared Function Columns(row As String, separator As Char) As Integer
        ' Counts fields rather than returning them. Each quote flips the quoted state, and a
        ' separator outside quotes adds one, so a,"b,c",d gives 3 and an empty row gives 1.
        Dim count = 1
        Dim quoted = False
        For Each c In row
            If c = """"c Then quoted = Not quoted
            If c = separator AndAlso Not quoted Then count += 1
        Next
        Return count
    End Function

    <Test>
    Public Sub APropertiesRowHasTheHeadersColumnsInTabAndCommaMode()
        UI.Start(Form1)
        ' Commas, line breaks and quotes in the description and condition text must not add
        ' columns in either mode.
        Form1.txtDescription.BodyHTML = "<p>Bright, even</p>" & vbLf & "<p>Warm</p>"
        Form1.cmbWebsiteCategories.Text = "Alto Saxophones"
        Form1.txteBayConditionDescription.Text = "Clean, played in"
        Dim row = WriteRowsFor("Conn")
        Dim header = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties"))(0)
        Assert.AreEqual(Columns(header, vbTab), Columns(row, vbTab))
        Quit()
        UI.Start(Form1)
        Form1.RadioButton2.Checked = True
        Form1.txtDescription.BodyHTML = "<p>Bright, even</p>"
        Form1.cmbWebsiteCategories.Text = "Alto Saxophones"
        Form1.txteBayConditionDescription.Text = "Clean, played in"
        Form1.txteBayDescription.Text = "<p class=""lead"">Bright, even</p>"
        row = WriteRowsFor("Conn")
        ' In comma mode the header is found as the first line that starts with ProductId and a
        ' comma, instead of being read from index 0.
        header = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Properties")).First(Function(l) l.StartsWith("ProductId,"))
        Assert.AreEqual(Columns(header, ","c), Columns(row, ","c))
    End Sub

    <Test>
    Public Sub OnlyTheFirstPrimaryImageIsTheDefaultAndOnlyPrimariesAreNumbered()
        UI.Start(Form1)
        Form1.txtSKU.Text = "IMG1"
        Form1.InitializeFiles()
        ' The first list holds primary pictures and the second holds the rest. Upload addresses
        ' are turned into the public picture addresses in the rows.
        Form1.Writeimages({"ftp://www.webhost.example/www/music-shop/Pics/IMG1/IMG13.jpg", "ftp://www.webhost.example/www/music-shop/Pics/IMG1/IMG14.jpg"},
                          {"ftp://www.webhost.example/www/music-shop/Pics/IMG1/IMG11.jpg"})
        Form1.Writeimages({}, {"x.jpg"})
        Dim rows = UI.NewestFileLines(Path.Combine(UI.Desktop, "SellerCloud", "Images"))
        ' Only the first primary is flagged TRUE, TRUE as the default. The second primary is
        ' FALSE, FALSE, TRUE with position 2.
        Assert.AreEqual("IMG1,,https://www.music-shop.example/Pics/IMG1/IMG13.jpg,TRUE,TRUE,FALSE,1,,,,,,", rows(rows.Length - 4))
        Assert.AreEqual("IMG1,,https://www.music-shop.example/Pics/IMG1/IMG14.jpg,FALSE,FALSE,TRUE,2,,,,,,", rows(rows.Length - 3))
        ' Non-primary rows leave the position empty. x.jpg, which matches no upload address, is
        ' written unchanged.
        StringAssert.StartsWith("IMG1,,https://www.music-shop.example/Pics/IMG1/IMG11.jpg,FALSE,FALSE,FALSE,,", rows(rows.Length - 2))
        StringAssert.StartsWith("IMG1,,x.jpg,FALSE,FALSE,FALSE,,", rows.Last())
    End Sub

    <Test>
    Public Sub ThePriceListKeepsTheFirstPriceAndShowsNoneForUnknownSkus()
        File.WriteAllText(Path.Combine(UI.Desktop, "Prices", "twice.txt"),
                          "DUP1" & vbTab & "a" & vbTab & "100" & vbLf & "DUP1" & vbTab & "b" & vbTab & "900" & vbLf)
        UI.Start(Form1)
        Form1.txtSKU.Focus()
        Form1.txtSKU.Text = "DUP1"
        Form1.txtName.Focus()
        ' With the same SKU listed twice, the first price, 100, is shown and the later 900 is
        ' ignored.
        Assert.AreEqual("You paid $100", Form1.lblPrices.Text)
        Form1.txtSKU.Focus()
        Form1.txtSKU.Text = "NOPE1"
        Form1.txtName.Focus()
        ' An unknown SKU leaves the label empty.
        Assert.AreEqual("", Form1.lblPrices.Text)
    End Sub

    <Test>
    Public Sub TheBrowserSearchesNamesByAllWordsOrByAQuotedPhrase()
        File.WriteAllText(Path.Combine(UI.Desktop, "RawItems", "search.txt"),
                          "S1" & vbTab & "Zeta alto sax case" & vbTab & "" & vbTab & "d1" & vbLf &
                          "S2" & vbTab & "Zeta Yamaha alto" & vbTab & "" & vbTab & "d2" & vbLf &
                          "S3" & vbTab & "Zeta sax alto" & vbTab & "" & vbTab & "d3" & vbLf &
                          "S4" & vbTab & "Zeta undescribed" & vbTab & "" & vbTab & "" & vbLf)
        ' Templates are XML-serialized Template objects stored in .xtp files. Only the name is
        ' needed for this search.
        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Template))
        For Each name In {"Zeta One", "Zeta Two", "Omega One"}
            Using file As New FileStream(Path.Combine(UI.Desktop, "Templates", name & ".xtp"), FileMode.Create)
                serializer.Serialize(file, New Template With {.TemplateName = name})
            End Using
        Next
        UI.Start(Form1)
        Form1.Button2.PerformClick()
        Dim browser = Form1.aform2
        ' A raw item with an empty description is left out of the list.
        Assert.IsFalse(browser.ListBox2.Items.Contains("Zeta undescribed,S4"))

        ' Unquoted words must all appear, in any order: S1 and S3 match, while S2 lacks "sax".
        browser.TextBox2.Text = "alto Zeta sax"
        UI.PressEnter(browser.TextBox2)
        CollectionAssert.AreEquivalent({"Zeta alto sax case,S1", "Zeta sax alto,S3"}, browser.ListBox2.Items)
        ' A quoted phrase must appear exactly as written, so S3, with the same words in another
        ' order, no longer matches.
        browser.TextBox2.Text = """Zeta alto sax"""
        browser.Button1.PerformClick()
        CollectionAssert.AreEquivalent({"Zeta alto sax case,S1"}, browser.ListBox2.Items)

        ' Template names are searched the same way, and Enter starts the search just as Button1
        ' does.
        browser.TextBox1.Text = "One"
        UI.PressEnter(browser.TextBox1)
        CollectionAssert.AreEquivalent({"Zeta One", "Omega One"}, browser.ListBox1.Items)
        browser.TextBox1.Text = """Zeta"""
        UI.PressEnter(browser.TextBox1)
        CollectionAssert.AreEquivalent({"Zeta One", "Zeta Two"}, browser.ListBox1.Items)
    End Sub
End Class
