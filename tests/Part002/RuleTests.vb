Imports System.Xml.Serialization

''' <summary>
''' The rules that part 002's jobs rest on.
''' </summary>
<TestFixture>
Public Class RuleTests
    Inherits WindowTest

    Private ReadOnly Templates As String = Path.Combine(UI.Desktop, "Templates")

    <Test>
    Public Sub TheShippingPolicyFollowsTheWebsiteCategoryAndThePriceBand()
        UI.Start(Form1)
        ' Each row holds a website category, a price and the expected shipping-policy text. The
        ' prices 1499/1500 and 4999/5000 fall on each side of a price band's edge. The Drums row
        ' expects the Sousaphones row's policy because all rows run in order on one window.
        Dim cases = {({"Oboes", "1499", "Small1500~90629354021"}),
                     ({"Oboes", "1500", "Small3000~90629378021"}),
                     ({"Alto Saxophones", "4999", "Medium5000~90629430021"}),
                     ({"Tenor Saxophones", "5000", "Large10000~90629502021"}),
                     ({"Alto Clarinets / Basset Horns", "1200", "Medium1500~90629414021"}),
                     ({"Baritone Saxophones", "2999", "Huge3000~90629571021"}),
                     ({"Sousaphones", "100", "Gigantic1500~90629599021"}),
                     ({"Drums", "100", "Gigantic1500~90629599021"})} ' no case for drums: the policy stays
        For Each item In cases
            ' Each row goes back to TabPage1 first. The policy is set on entering TabPage2, and
            ' selecting a tab that is already selected raises no change.
            Form1.TabControl1.SelectedTab = Form1.TabPage1
            Form1.cmbWebsiteCategories.Text = item(0)
            Form1.txtWebsitePrice.Text = item(1)
            Form1.TabControl1.SelectedTab = Form1.TabPage2
            UI.Pump()
            Assert.AreEqual(item(2), Form1.cmbeBayShippingPolicy.Text, item(0) & " at " & item(1))
        Next
    End Sub

    <Test>
    Public Sub EachConditionHasItsDescriptionAndReverbCondition()
        UI.Start(Form1)
        ' Each row holds a condition, the start of its description and the expected
        ' cmbReverbCondition text.
        Dim cases = {({"1000 New", "This instrument Is brand New", "New"}),
                     ({"2000 Certified - Refurbished", "This instrument is completely as new", "Mint"}),
                     ({"2000 Manufacturer refurbished", "", "Excellent"}),
                     ({"3000 Used", "Just serviced in our shop!", "Excellent"}),
                     ({"7000 For parts or not working", "This instrument is not represented", "Excellent"})}
        For Each item In cases
            Form1.cmbeBayCondition.SelectedItem = item(0)
            ' StartsWith with an empty prefix always passes, so the empty row is also checked for
            ' equality on the next line.
            StringAssert.StartsWith(item(1), Form1.txteBayConditionDescription.Text, item(0))
            If item(1) = "" Then Assert.AreEqual("", Form1.txteBayConditionDescription.Text)
            Assert.AreEqual(item(2), Form1.cmbReverbCondition.Text, item(0))
        Next
    End Sub

    ''' <summary>
    ''' Writes a template into the local folder and appends its name,date line to the local list, as
    ''' if an earlier start had downloaded it.
    ''' </summary>
    Private Sub PutLocal(name As String, productName As String, dated As String)
        Using file As New FileStream(Path.Combine(Templates, name & ".xtp"), FileMode.Create)
            Dim serializer As New XmlSerializer(GetType(Template))
            serializer.Serialize(file, New Template With {.TemplateName = name, .ProductName = productName})
        End Using
        File.AppendAllText(Path.Combine(Templates, "TemplatesList.txt"), name & "," & dated & vbLf)
    End Sub

    <Test>
    Public Sub OnlyTemplatesMissingLocallyOrDatedLaterOnTheServerAreDownloaded()
        UI.Start(Form1)
        Quit()
        ' Emptying the list that the first start wrote leaves only the lines PutLocal adds.
        File.WriteAllText(Path.Combine(Templates, "TemplatesList.txt"), "")
        PutLocal("Date Later", "local", Server.Dated(2024))
        PutLocal("Date Earlier", "local", Server.Dated(2024))
        PutLocal("Date Same", "local", Server.Dated(2024))
        PutLocal("Date Gone", "local", Server.Dated(2024))
        For Each name In {"Date Missing", "Date Later", "Date Earlier", "Date Same"}
            Server.PutTemplate("ItemTemplates/" & name & ".xtp", New Template With {.TemplateName = name, .ProductName = "server"})
        Next
        ' Compared with the local date of 2024: Missing has no local file, so it is downloaded
        ' even though it is dated 2020. Later (2025) is downloaded. Earlier (2023) and Same (2024)
        ' are kept. Gone (2025) has no server file.
        Server.PutList("Date Missing," & Server.Dated(2020), "Date Later," & Server.Dated(2025),
                       "Date Earlier," & Server.Dated(2023), "Date Same," & Server.Dated(2024), "Date Gone," & Server.Dated(2025))
        UI.Start(Form1)
        ' ItemTemplates maps each name to the template the browser loaded, whose ProductName shows
        ' which copy is on disk.
        Dim products = Form1.aform2.ItemTemplates
        Assert.AreEqual("server", products("Date Missing").ProductName)
        Assert.AreEqual("server", products("Date Later").ProductName)
        Assert.AreEqual("local", products("Date Earlier").ProductName)
        Assert.AreEqual("local", products("Date Same").ProductName)
        ' Listed with a later date, but missing from the server: the desktop's copy stays.
        Assert.AreEqual("local", products("Date Gone").ProductName)
    End Sub

    <Test>
    Public Sub ATemplateNameThatLeavesTheFolderIsNotDownloaded()
        Server.PutTemplate("Escaped.xtp", New Template With {.TemplateName = "Escaped"})
        Server.PutTemplate("ItemTemplates/Kept.xtp", New Template With {.TemplateName = "Kept"})
        ' ../Escaped points above ItemTemplates, where Escaped.xtp does exist. Neither a start nor
        ' Button1 may write it to the desktop or to the Templates folder.
        Server.PutList("../Escaped," & Server.Dated(2025), "Kept," & Server.Dated(2025))
        UI.Start(Form1)
        Assert.IsTrue(File.Exists(Path.Combine(Templates, "Kept.xtp")))
        Form1.Button1.PerformClick()
        Assert.IsFalse(File.Exists(Path.Combine(UI.Desktop, "Escaped.xtp")))
        Assert.IsFalse(File.Exists(Path.Combine(Templates, "Escaped.xtp")))
        ' Kept is still listed, so the rejected line does not stop the rest.
        Assert.Contains("Kept", Form1.aform2.ListBox1.Items)
    End Sub

    <Test>
    Public Sub TheEditorDropsCommasOnLosingFocusInCommaMode()
        UI.Start(Form1)
        Form1.txtDescription.BodyHTML = "<p>Warm, free</p>"
        ' RadioButton2 selects the mode that drops commas. Moving focus from the editor to txtName
        ' triggers the drop, and Pump lets the leave handling run.
        Form1.RadioButton2.Checked = True
        Form1.txtDescription.Focus()
        Form1.txtName.Focus()
        UI.Pump()
        Assert.AreEqual("<p>Warm free</p>", Form1.txtDescription.BodyHTML)
    End Sub
End Class
