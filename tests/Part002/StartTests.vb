''' <summary>
''' Checks that showing the window fills its category and condition lists, including
''' cmbReverbCategory, and shows the aform2 browser.
''' </summary>
<TestFixture>
Public Class StartTests
    Inherits WindowTest

    <Test>
    Public Sub StartFillsTheListsFromTheSettings()
        UI.Start(Form1)
        Assert.AreEqual(29, Form1.cmbCategory.Items.Count)
        Assert.AreEqual("1500 Open Box", Form1.cmbeBayCondition.Items(1))
        Assert.Contains("Band and Orchestra - Tubas", Form1.cmbReverbCategory.Items)
        Assert.IsTrue(Form1.aform2.Visible)
    End Sub
End Class
