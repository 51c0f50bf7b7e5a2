''' <summary>
''' One test for each job of part 002's window, used as a user uses it.
''' </summary>
<TestFixture>
Public Class JobTests
    Inherits WindowTest

    ''' <summary>
    ''' The window keeps its downloaded templates and TemplatesList.txt in this folder. Tests delete
    ''' it to stand for a desktop that has no templates yet.
    ''' </summary>
    Private ReadOnly Templates As String = Path.Combine(UI.Desktop, "Templates")

    <Test>
    Public Sub TheFirstStartDownloadsEveryListedTemplate()
        Server.PutTemplate("ItemTemplates/First Flute.xtp", New Template With {.TemplateName = "First Flute", .ProductName = "Flute"})
        Server.PutTemplate("ItemTemplates/First Oboe.xtp", New Template With {.TemplateName = "First Oboe"})
        ' Each list line is name,date. Dated gives 1 June of that year in the current short date
        ' format.
        Server.PutList("First Flute," & Server.Dated(2024), "First Oboe," & Server.Dated(2025))
        ' Deleting the folder makes this start a first start, with no local list to compare
        ' against.
        If Directory.Exists(Templates) Then Directory.Delete(Templates, True)
        UI.Start(Form1)
        Assert.IsTrue(File.Exists(Path.Combine(Templates, "TemplatesList.txt")))
        Assert.IsTrue(File.Exists(Path.Combine(Templates, "First Flute.xtp")))
        Assert.IsTrue(File.Exists(Path.Combine(Templates, "First Oboe.xtp")))
        ' IsSubsetOf is used rather than equality because templates that other tests leave on the
        ' shared server are listed too.
        CollectionAssert.IsSubsetOf({"First Flute", "First Oboe"}, Form1.aform2.ListBox1.Items)

        ' A first start while the server cannot be reached starts with no templates; the next
        ' start downloads them.
        Quit()
        ' With the folder gone and the server list removed, the start has nothing to download and
        ' nothing local to list.
        Directory.Delete(Templates, True)
        Server.Remove("ItemTemplates/TemplatesList.txt")
        UI.Start(Form1)
        Assert.AreEqual(0, Form1.aform2.ListBox1.Items.Count)
        Quit()
        ' Putting a list back lets the next start download the template it names.
        Server.PutList("First Flute," & Server.Dated(2024))
        UI.Start(Form1)
        Assert.Contains("First Flute", Form1.aform2.ListBox1.Items)
    End Sub

    <Test>
    Public Sub EveryStartFetchesNewTemplatesAndListsThemBesideTheWindow()
        ' A first start creates the Templates folder, so the README written below has a folder to
        ' go into.
        UI.Start(Form1)
        Quit()
        Server.PutTemplate("ItemTemplates/Later Tuba.xtp", New Template With {.TemplateName = "Later Tuba"})
        Server.PutList("Later Tuba," & Server.Dated(2025))
        ' A file in the folder that is not a template.
        File.WriteAllText(Path.Combine(Templates, "README"), "notes")
        ' The start runs with the README in the folder. The asserts check only that the new
        ' template still arrives and is listed.
        UI.Start(Form1)
        Dim browser = Form1.aform2
        Assert.IsTrue(browser.Visible)
        ' The browser's left edge must sit at the window's right edge, Location.X plus Width.
        Assert.AreEqual(Form1.Location.X + Form1.Width, browser.Location.X)
        Assert.IsTrue(File.Exists(Path.Combine(Templates, "Later Tuba.xtp")))
        Assert.Contains("Later Tuba", browser.ListBox1.Items)

        ' A start while the server cannot be reached lists the templates on the desktop.
        Quit()
        ' With no server list, the start falls back on the .xtp files already in the folder.
        Server.Remove("ItemTemplates/TemplatesList.txt")
        UI.Start(Form1)
        Assert.Contains("Later Tuba", Form1.aform2.ListBox1.Items)
        ' Puts the server list back after the removal above.
        Server.PutList("Later Tuba," & Server.Dated(2025))
    End Sub

    <Test>
    Public Sub DoubleClickingATemplateFillsTheWindow()
        ' Each template field should land in its own control: Brand to txtBrand, ProductName to
        ' txtName, WebsitePrice to txtWebsitePrice, MAP to chkMAP, EbayCondition to
        ' cmbeBayCondition.
        Server.PutTemplate("ItemTemplates/Click Horn.xtp", New Template With {
            .TemplateName = "Click Horn", .Brand = "Holton", .ProductName = "Holton Horn",
            .EbayCondition = "3000 Used", .WebsitePrice = "1800", .MAP = True})
        Server.PutList("Click Horn," & Server.Dated(2025))
        UI.Start(Form1)
        ' Setting SelectedItem and then raising OnDoubleClick through UI.Raise acts as the user's
        ' double click on that template.
        Form1.aform2.ListBox1.SelectedItem = "Click Horn"
        UI.Raise(Form1.aform2.ListBox1, "OnDoubleClick")
        Assert.AreEqual("Holton", Form1.txtBrand.Text)
        Assert.AreEqual("Holton Horn", Form1.txtName.Text)
        Assert.AreEqual("1800", Form1.txtWebsitePrice.Text)
        Assert.IsTrue(Form1.chkMAP.Checked)
        Assert.AreEqual("3000 Used", Form1.cmbeBayCondition.Text)
    End Sub

    <Test>
    Public Sub ChoosingACategoryFillsTheMarketplaceFields()
        UI.Start(Form1)
        ' Setting SelectedItem raises the selection change at once, so no Pump is needed before
        ' the asserts.
        Form1.cmbCategory.SelectedItem = "Flutes/Piccolos"
        Assert.AreEqual("C Flutes", Form1.cmbWebsiteCategories.Text)
        Assert.AreEqual("Flutes~10183", Form1.cmbeBayCategory.Text)
        Assert.AreEqual("Flutes~13737976", Form1.cmbeBayStoreCategory.Text)
        StringAssert.AreEqualIgnoringCase("Band And Orchestra - Flutes", Form1.cmbReverbCategory.Text)
        Assert.AreEqual("2845~Flutes", Form1.cmbReverbShippingPolicy.Text)
        ' A second category must overwrite the store category set by the first.
        Form1.cmbCategory.SelectedItem = "Alto/Tenor/Baritone Horns"
        Assert.AreEqual("Euphonia~13737979", Form1.cmbeBayStoreCategory.Text)
    End Sub

    <Test>
    Public Sub EnteringTheReverbTabCopiesMakeModelPriceAndTitle()
        UI.Start(Form1)
        Form1.txtName.Text = "Selmer Mark VI"
        Form1.txtWebsitePrice.Text = "5000"
        ' The window passes through TabPage2 and TabPage3 before brand and model are typed. The
        ' copy happens on entering TabPage4, so it must pick up values typed after the earlier
        ' tabs.
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        Form1.TabControl1.SelectedTab = Form1.TabPage3
        Form1.txtBrand.Text = "Selmer Paris"
        Form1.txtModel.Text = "Mark VI"
        Form1.TabControl1.SelectedTab = Form1.TabPage4
        ' Pump lets the handlers queued by the tab change run before the asserts.
        UI.Pump()
        ' The space in the brand becomes a hyphen in the make.
        Assert.AreEqual("Selmer-Paris", Form1.txtReverbMake.Text)
        Assert.AreEqual("Mark VI", Form1.txtReverbModel.Text)
        ' A website price of 5000 becomes 5500, which is ten percent higher.
        Assert.AreEqual("5500", Form1.txtReverbPrice.Text)
        Assert.AreEqual("Selmer Mark VI", Form1.txtReverbTitle.Text)
    End Sub

    <Test>
    Public Sub SavingATemplateUploadsItForEveryDesktop()
        ' A name stamped with the time keeps each run's saved template distinct on the shared
        ' server.
        Dim name = "Saved " & DateTime.Now.ToString("HHmmss")
        ' A template that another desktop added, which this one downloads at its start.
        Server.PutTemplate("ItemTemplates/Other Desk.xtp", New Template With {.TemplateName = "Other Desk"})
        ' The server list now carries another desktop's line, which the save must keep.
        Server.PutList("Other Desk," & Server.Dated(2025))
        UI.Start(Form1)
        Form1.TabControl1.SelectedTab = Form1.TabPage5
        Form1.txtTemplateName.Text = name
        ' Saved, then saved again under its name, shorter.
        Form1.txtName.Text = "Saved Bassoon, first version"
        ' The template is saved twice under one name. The uploaded file must carry the second
        ' save's ProductName.
        Form1.btnSaveTemplate.PerformClick()
        Form1.txtName.Text = "Saved Bassoon"
        Form1.btnSaveTemplate.PerformClick()
        Assert.IsTrue(File.Exists(Path.Combine(Templates, name & ".xtp")))
        Assert.Contains(name, Form1.aform2.ListBox1.Items)
        ' The window title reports that the upload finished.
        Assert.AreEqual("Template Uploaded", Form1.Text)
        StringAssert.Contains("<ProductName>Saved Bassoon</ProductName>", Server.GetFile("ItemTemplates/" & name & ".xtp"))
        ' The new line is dated today in the short date format, the same format that Dated writes.
        StringAssert.Contains(name & "," & Now.ToShortDateString, Server.GetFile("ItemTemplates/TemplatesList.txt"))
        ' The save rewrites the server list but must keep the other desktop's line.
        StringAssert.Contains("Other Desk," & Server.Dated(2025), Server.GetFile("ItemTemplates/TemplatesList.txt"))

        ' Another desktop, which has no templates yet.
        Quit()
        ' Deleting the folder stands for a second desktop. Its start must download the saved
        ' template from the server.
        Directory.Delete(Templates, True)
        UI.Start(Form1)
        Assert.IsTrue(File.Exists(Path.Combine(Templates, name & ".xtp")))
        Assert.Contains(name, Form1.aform2.ListBox1.Items)
    End Sub

    <Test>
    Public Sub DownloadAllTemplatesFetchesEveryListedTemplateAgain()
        Server.PutTemplate("ItemTemplates/Again Horn.xtp", New Template With {.TemplateName = "Again Horn", .ProductName = "Old"})
        Server.PutList("Again Horn," & Server.Dated(2025))
        UI.Start(Form1)
        Server.PutTemplate("ItemTemplates/Again Horn.xtp", New Template With {.TemplateName = "Again Horn", .ProductName = "New"})
        ' The list date stays 2025, the same as the local copy, yet Button1 still downloads again,
        ' so the changed ProductName arrives.
        Form1.Button1.PerformClick()
        StringAssert.Contains("<ProductName>New</ProductName>", File.ReadAllText(Path.Combine(Templates, "Again Horn.xtp")))
        Form1.aform2.ListBox1.SelectedItem = "Again Horn"
        UI.Raise(Form1.aform2.ListBox1, "OnDoubleClick")
        ' The window must show the downloaded ProductName, not the one loaded at start.
        Assert.AreEqual("New", Form1.txtName.Text)
        ' Again in the same session, with a listed template missing from the server, then a
        ' save, which writes and uploads the list.
        Server.PutTemplate("ItemTemplates/Again Horn.xtp", New Template With {.TemplateName = "Again Horn", .ProductName = "Newer"})
        ' Again Gone is listed but has no file on the server. Again Horn, listed after it, must
        ' still be downloaded.
        Server.PutList("Again Gone," & Server.Dated(2025), "Again Horn," & Server.Dated(2025))
        Form1.Button1.PerformClick()
        StringAssert.Contains("<ProductName>Newer</ProductName>", File.ReadAllText(Path.Combine(Templates, "Again Horn.xtp")))
        Form1.TabControl1.SelectedTab = Form1.TabPage5
        Form1.txtTemplateName.Text = "Again Saved"
        ' The save must still write and upload a list, which then holds the new name.
        Form1.btnSaveTemplate.PerformClick()
        StringAssert.Contains("Again Saved,", Server.GetFile("ItemTemplates/TemplatesList.txt"))
    End Sub
End Class
