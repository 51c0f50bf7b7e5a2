''' <summary>
''' Checks that showing the window fills its category, condition and shipping-policy lists with the
''' expected counts and entries, and creates an Images folder under the desktop.
''' </summary>
<TestFixture>
Public Class StartTests
    Inherits WindowTest

    <Test>
    Public Sub StartFillsTheListsFromTheSettings()
        UI.Start(Form1)
        Assert.AreEqual(29, Form1.cmbCategory.Items.Count)
        Assert.AreEqual("7000 For parts or not working", Form1.cmbeBayCondition.Items(6))
        Assert.AreEqual(20, Form1.cmbeBayShippingPolicy.Items.Count)
        Assert.Contains("2844~Tubas", Form1.cmbReverbShippingPolicy.Items)
        Assert.IsTrue(Directory.Exists(UI.Desktop & "/SellerCloud/Images"))
    End Sub
End Class
