''' <summary>
''' The eBay tab and condition jobs, whose handlers (Form1.eBay.vb) both windows share: these tests
''' run in each part's test project, against that part's window.
''' </summary>
<TestFixture>
Public Class EbayTabTests
    Inherits WindowTest

    <Test>
    Public Sub EnteringTheEbayTabPricesAndShipsFromTheGeneralTab()
        UI.Start(Form1)
        Form1.txtName.Text = "Tuba"
        Form1.txtDescription.BodyHTML = "<p>Big</p>"
        Form1.cmbWebsiteCategories.Text = "Tubas"
        Form1.txtWebsitePrice.Text = "3000"
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        UI.Pump()
        ' The eBay price is the website price plus ten percent, so 3000 gives 3300 and, further
        ' down, 1000 gives 1100.
        Assert.AreEqual("3300", Form1.txteBayPrice.Text)
        Assert.AreEqual("Gigantic5000~90629619021", Form1.cmbeBayShippingPolicy.Text)
        ' The title copies txtName, and txteBayDescription copies the editor's BodyHTML.
        Assert.AreEqual("Tuba", Form1.txtTitle.Text)
        Assert.AreEqual("<p>Big</p>", Form1.txteBayDescription.Text)
        ' An edit on the tab stays when the user moves on to another box of it.
        Form1.txteBayPrice.Focus()
        Form1.txteBayPrice.Text = "3250"
        Form1.txtTitle.Focus()
        UI.Pump()
        Assert.AreEqual("3250", Form1.txteBayPrice.Text)

        ' Going back to TabPage1 and entering TabPage2 again reruns the copy with the new category
        ' and price.
        Form1.TabControl1.SelectedTab = Form1.TabPage1
        Form1.cmbWebsiteCategories.Text = "Oboes"
        Form1.txtWebsitePrice.Text = "1000"
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        UI.Pump()
        Assert.AreEqual("1100", Form1.txteBayPrice.Text)
        Assert.AreEqual("Small1500~90629354021", Form1.cmbeBayShippingPolicy.Text)

        Form1.TabControl1.SelectedTab = Form1.TabPage1
        ' An empty price raises a message box. The timer started in WindowTest's setup answers it
        ' and records its text first in Messages.
        Form1.txtWebsitePrice.Text = ""
        Form1.TabControl1.SelectedTab = Form1.TabPage2
        UI.Pump()
        Assert.AreEqual("Please add a price!", Messages(0))
    End Sub

    <Test>
    Public Sub ChoosingAConditionFillsItsDescriptionAndTheReverbCondition()
        UI.Start(Form1)
        Form1.cmbeBayCondition.SelectedItem = "1500 Open Box"
        StringAssert.StartsWith("This instrument is a demo", Form1.txteBayConditionDescription.Text)
        Assert.AreEqual("Mint", Form1.cmbReverbCondition.Text)
        Form1.cmbeBayCondition.SelectedItem = "2500 Seller refurbished"
        StringAssert.StartsWith("This instrument has had a full overhaul", Form1.txteBayConditionDescription.Text)
        Assert.AreEqual("Excellent", Form1.cmbReverbCondition.Text)
        ' Checking chkHistoric overrides the chosen condition and sets the parts condition, Non
        ' Functioning and the historic description.
        Form1.chkHistoric.Checked = True
        Assert.AreEqual("7000 For parts or not working", Form1.cmbeBayCondition.Text)
        Assert.AreEqual("Non Functioning", Form1.cmbReverbCondition.Text)
        StringAssert.StartsWith("As this instrument is historically interesting", Form1.txteBayConditionDescription.Text)
    End Sub
End Class
