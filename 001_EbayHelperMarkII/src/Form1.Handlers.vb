' Event handlers for the main listing form. They copy values between its tabs and set the Reverb
' fields on the first entry to that tab. They strip line breaks and separators out of the
' description HTML, and pick and store the template, raw-item and price folders. They save the
' current field values as an XML template, which is also registered with aform2. They also load a
' SKU-to-price lookup from tab-separated files, which txtSKU_Leave then reads to show what was
' paid. The shared form fields enteredTab, separator, Prices and Initialized carry state from one
' handler to the next.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Permissions
Imports System.Xml.Serialization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        ' The early return means the Reverb fields are filled only when enteredTab last pointed
        ' somewhere else, such as after TabPage5_Enter reassigns it. Edits made here are kept if
        ' the user leaves this tab and comes back directly.
        If enteredTab Is TabPage4 Then Return
        enteredTab = TabPage4
        ' Two brand spellings are mapped to their Reverb form, for example "Conn" becomes "C.G.
        ' Conn". Any other brand is copied unchanged.
        If txtBrand.Text = "Conn" Then
            txtReverbMake.Text = "C.G. Conn"
        ElseIf txtBrand.Text = "Selmer Paris" Then
            txtReverbMake.Text = "Selmer-Paris"
        Else
            txtReverbMake.Text = txtBrand.Text
        End If
        txtReverbModel.Text = txtModel.Text
        txtReverbPrice.Text = txteBayPrice.Text
        txtReverbTitle.Text = txtTitle.Text
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' The title bar shows whatever the worker passes as UserState, so each ReportProgress call
        ' must supply a non-Nothing UserState or ToString fails.
        Me.Text = e.UserState.ToString
    End Sub

    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' InitializeFiles runs only on the first click. The later steps run on every click, and
        ' LogoString is set before WriteProperties and WriteSpecifics are called.
        If Not Initialized Then
            InitializeFiles()
            Initialized = True
        End If
        FillCategoryFields()
        LogoString = GetLogoString(txtBrand.Text)
        WriteProperties()
        WriteSpecifics()
    End Sub

    Private Sub txtDescription_LostFocus(sender As Object, e As EventArgs)
        ' Each line-break form becomes a space. Because CR is replaced first, a CRLF pair leaves
        ' two spaces.
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCr, " ")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCrLf, " ")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbLf, " ")
        ' Commas are removed only in comma mode, matching the separator that TabPage1_Leave picks
        ' when RadioButton1 is not checked.
        If RadioButton2.Checked Then
            txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(",", "")
        End If
    End Sub

    Private Sub txtBrand_LostFocus(sender As Object, e As EventArgs) Handles txtBrand.LostFocus
    End Sub

    Private Sub chkHistoric_CheckedChanged(sender As Object, e As EventArgs) Handles chkHistoric.CheckedChanged
        ' Unchecking the box does not undo these values. They stay until the user changes them.
        If chkHistoric.Checked Then
            cmbeBayCondition.Text = "7000 For parts or not working"
            txteBayConditionDescription.Text = "As this instrument is historically interesting we have chosen to not do restoration work on it and leave that to the eventual owner. Instrument will likely need pad and keywork to be playable. Please see photos for condition."
            cmbReverbCondition.Text = "Non Functioning"
        End If
    End Sub


    Private Sub TabPage1_Leave(sender As Object, e As EventArgs) Handles TabPage1.Leave
        ' The separator field records the chosen delimiter for later use. In tab mode, tabs in the
        ' description become spaces before the common clean-up below.
        If RadioButton1.Checked Then
            separator = vbTab
            txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(separator, " ")
        Else
            separator = ","
        End If
        ' Any tabs still left, which can happen only in comma mode, are dropped. After that, CRLF
        ' pairs and lone CRs are removed, while a lone LF is kept.
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbTab, "")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCrLf, "")
        txtDescription.BodyHTML = txtDescription.BodyHTML.Replace(vbCr, "")
    End Sub

    Private Sub MstHtmlEditor1_HtmlChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnSelect24Photos_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect24Photos.ClientSizeChanged
    End Sub

    Private Sub btnTemplates_Click(sender As Object, e As EventArgs) Handles btnTemplates.Click
        ' If the dialog is cancelled, the stored template folder is left unchanged.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.TemplateDirectory = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The same aform2 instance is reused. It is only shown again, not recreated.
        If aform2.Visible = False Then
            aform2.Show()
        End If
    End Sub

    Private Sub TabPage5_Enter(sender As Object, e As EventArgs) Handles TabPage5.Enter
        If enteredTab Is TabPage5 Then Return
        enteredTab = TabPage5
        txtTemplateName.Text = txtSKU.Text
    End Sub

    Private Sub btnSaveTemplate_Click(sender As Object, e As EventArgs) Handles btnSaveTemplate.Click
        Dim newTemplate As New Template
        newTemplate.TemplateName = txtTemplateName.Text
        newTemplate.BodyMaterial = txtBodyMaterial.Text
        newTemplate.BellMaterial = txtBellMaterial.Text
        newTemplate.Brand = txtBrand.Text
        newTemplate.Category = cmbCategory.Text
        newTemplate.Description = txtDescription.BodyHTML
        newTemplate.EbayCondition = cmbeBayCondition.Text
        newTemplate.EbayCategory = cmbeBayCategory.Text
        newTemplate.EbayConditionDescription = txteBayConditionDescription.Text
        newTemplate.EbayDescription = txteBayDescription.Text
        newTemplate.EbayEnabled = chkeBayEnabled.Checked
        newTemplate.EbayPrice = txteBayPrice.Text
        newTemplate.EbayShippingPolict = cmbeBayShippingPolicy.Text
        newTemplate.EbayStoreCategory = cmbeBayStoreCategory.Text
        newTemplate.EbayTitle = txtTitle.Text
        newTemplate.ExperienceLevel = cmbExperienceLevel.Text
        newTemplate.Finish = cmbFinish.Text
        newTemplate.FinishMaterial = txtFinishMaterial.Text
        newTemplate.ForInstrument = txtForInstrument.Text
        newTemplate.HeadjointMaterial = txtHeadjointMaterial.Text
        newTemplate.Historic = chkHistoric.Checked
        newTemplate.Instrument = txtInstrument.Text
        newTemplate.Key = txtKey.Text
        newTemplate.MAP = chkMAP.Checked
        newTemplate.Model = txtModel.Text
        newTemplate.ProductName = txtName.Text
        newTemplate.ReverbCategory = cmbReverbCategory.Text
        newTemplate.ReverbCondition = cmbReverbCondition.Text
        newTemplate.ReverbEnabled = chkReverbEnabled.Checked
        newTemplate.ReverbFinish = txtReverbFinish.Text
        newTemplate.ReverbMake = txtReverbMake.Text
        newTemplate.ReverbModel = txtReverbModel.Text
        newTemplate.ReverbPrice = txtReverbPrice.Text
        newTemplate.ReverbShippingPolicy = cmbReverbShippingPolicy.Text
        newTemplate.ReverbTitle = txtReverbTitle.Text
        newTemplate.SetIncludes = txtSetIncludes.Text
        newTemplate.Type = txtType.Text
        newTemplate.WebsiteCategory = cmbWebsiteCategories.Text
        newTemplate.WebsiteEnabled = chkWebsiteEnabled.Checked
        newTemplate.WebsitePrice = txtWebsitePrice.Text

        Dim serializer As New XmlSerializer(GetType(Template))
        ' The path is the template folder, a backslash, the name and ".xtp", so "Sax1" is written
        ' as Sax1.xtp in that folder. FileMode.Create overwrites an existing template with the
        ' same name.
        Dim fs As New FileStream(My.Settings.TemplateDirectory + "\" + newTemplate.TemplateName + ".xtp", FileMode.Create)
        serializer.Serialize(fs, newTemplate)
        fs.Flush()
        fs.Close()
        ' Only the in-memory registration is inside the Try. An exception from the file write or
        ' the serializer is not caught here.
        Try
            ' An existing entry with the same name is removed first, because Dictionary.Add throws
            ' on a duplicate key. This keeps the list box and the dictionary in step.
            If aform2.ItemTemplates.ContainsKey(newTemplate.TemplateName) Then
                aform2.ItemTemplates.Remove(newTemplate.TemplateName)
                aform2.ListBox1.Items.Remove(newTemplate.TemplateName)
            End If
            aform2.ItemTemplates.Add(newTemplate.TemplateName, newTemplate)
            aform2.ListBox1.Items.Add(newTemplate.TemplateName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' If the dialog is cancelled, the stored raw-item folder is left unchanged.
            My.Settings.RawItemDirectory = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.PricesDirectory = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Fills Prices by reading every file in PricesDirectory line by line. Each file is closed
    ''' after it has been read.
    ''' </summary>
    Private Sub InitializePrices()
        Dim filenames() As String = Directory.GetFiles(My.Settings.PricesDirectory)
        Dim reader As StreamReader
        For Each filename As String In filenames
            reader = New StreamReader(filename)
            While reader.EndOfStream = False
                ' Each line is tab-separated, with the SKU in column 0 and the price in column 2.
                ' A line with fewer than three fields, such as an empty one, is skipped.
                Dim line() As String = reader.ReadLine.Split(vbTab)
                If line.Length < 3 Then Continue While
                Dim Instrument As New Price
                Instrument.SKU = line(0)
                Instrument.PricePaid = line(2)
                ' When a SKU appears more than once, across lines or across files, the first one
                ' read wins and later prices are ignored.
                If Prices.ContainsKey(Instrument.SKU) = False Then
                    Prices.Add(Instrument.SKU, Instrument.PricePaid)
                End If
            End While
            reader.Close()
        Next
    End Sub

    Private Sub txtSKU_Leave(sender As Object, e As EventArgs) Handles txtSKU.Leave
        ' Split always returns at least one element, so SKUs(0) exists even with no dash. For
        ' "1234-A", "1234" goes to aform2.TextBox1.
        Dim SKUs() As String = txtSKU.Text.Split("-")
        aform2.TextBox1.Text = SKUs(0)
        ' The label is cleared first, so a price from the previous SKU is not left showing.
        lblPrices.Text = ""
        Try

            Dim pricePaid As String = ""
            ' A SKU missing from Prices throws here and the empty Catch swallows it, so lblPrices
            ' stays empty.
            If Prices(txtSKU.Text) IsNot Nothing Then
                pricePaid = Prices(txtSKU.Text)
                lblPrices.Text = "You paid $" + pricePaid
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
Public Class UploadyThing
    Public FTPAddress As String
    Public LocalAddress As String
End Class

''' <summary>
''' Holds one parsed price-file row. PricePaid is kept as the raw text of the third column, which
''' txtSKU_Leave puts into the label unchanged.
''' </summary>
Public Class Price
    Public SKU As String
    Public PricePaid As String
End Class
