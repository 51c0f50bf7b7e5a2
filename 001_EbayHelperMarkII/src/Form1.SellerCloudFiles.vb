Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one properties row. Column order must match the import template, so adding or moving
    ''' a write shifts every later column.
    ''' </summary>
    Public Sub WriteProperties()
        Dim Description As String = txtDescription.BodyHTML
        ' Tabs, CR and LF are removed so the HTML stays in one field of a one-line row.
        Description = Description.Replace(vbTab, "")
        Description = Description.Replace(vbCrLf, "")
        Description = Description.Replace(vbCr, "")
        Description = Description.Replace(vbLf, "")
        Dim eBayDescription As String = txteBayDescription.Text
        eBayDescription = eBayDescription.Replace(vbTab, "")
        eBayDescription = eBayDescription.Replace(vbCrLf, "")
        eBayDescription = eBayDescription.Replace(vbCr, "")
        eBayDescription = eBayDescription.Replace(vbLf, "")
        ' Unless RadioButton1 is checked, each description opens a quoted field, so its commas stay
        ' in one column; its own quotes are doubled. The quote that closes it follows the logo.
        If RadioButton1.Checked = False Then
            Description = Chr(34) & Description.Replace(Chr(34), Chr(34) & Chr(34))
            eBayDescription = Chr(34) & eBayDescription.Replace(Chr(34), Chr(34) & Chr(34))
        End If

        PropertiesWriter.Write(txtSKU.Text) 'Col A
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtSKU.Text) 'Col B
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtName.Text) 'Col C
        PropertiesWriter.Write(separator)
        ' The description, the optional historic note and the logo share one column, with no
        ' separator between them.
        PropertiesWriter.Write(Description)
        If chkHistoric.Checked Then
            PropertiesWriter.Write(
                                  "<P>As this instrument is historically interesting we have chosen to not do restoration work on it and leave that to the eventual owner. Instrument will likely need pad and keywork to be playable.<P>")
        End If
        PropertiesWriter.Write(LogoString) 'Col E
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("") 'Col F
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("") 'Col G
        PropertiesWriter.Write(separator) 'Col H
        ' The attribute list holds commas, so it is quoted unless RadioButton1 is checked. The
        ' closing quote below must use the same test.
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        ' These website brand names differ from the ones in WriteSpecifics. Each file keeps its
        ' own mapping.
        Dim brand As String
        If txtBrand.Text = "Conn" Then
            brand = "C.G. Conn"
        ElseIf txtBrand.Text = "Selmer-Paris" Then
            brand = "Selmer Paris"
        ElseIf txtBrand.Text = "Buffet" Then
            brand = "Buffet Crampon"
        Else
            brand = txtBrand.Text
        End If
        If chkHistoric.Checked Then
            ' Historic items get a fixed Instrument Type here, but the category column below still
            ' comes from cmbWebsiteCategories.
            PropertiesWriter.Write("Brand~" & brand & ",Instrument Type~Historic Instruments")
        Else
            PropertiesWriter.Write("Brand~" & brand & ",Instrument Type~" & cmbWebsiteCategories.Text)
        End If

        ' An unchecked chkMAP drives three outputs together: this attribute, Best Offer and Sale
        ' Eligible.
        If chkMAP.Checked = False Then
            PropertiesWriter.Write(",Sale Eligible")
        End If
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        PropertiesWriter.Write(separator) 'Col I
        PropertiesWriter.Write(txtWebsitePrice.Text)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(chkWebsiteEnabled.Checked.ToString)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(CreateWebsiteCategories(cmbWebsiteCategories.Text))
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("True")
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(chkeBayEnabled.Checked.ToString)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txteBayPrice.Text)
        PropertiesWriter.Write(separator)
        ' CInt rounds to a whole number, then 85% is taken, e.g. "200" gives 170 and "199" gives
        ' 169.15. An empty price, as for an item not listed on eBay, leaves the column empty.
        ' Non-numeric text throws here, and the columns already written stay in the writer's buffer.
        PropertiesWriter.Write(If(txteBayPrice.Text = "", "", (CInt(txteBayPrice.Text) * 0.85).ToString))
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("standard" & separator)
        PropertiesWriter.Write(txtTitle.Text)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(eBayDescription)
        PropertiesWriter.Write(LogoString)
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        PropertiesWriter.Write(separator)
        ' Keeps the text after the first "~", e.g. "Flutes~123" gives "123". With no "~", IndexOf
        ' returns -1, so the whole text is kept.
        PropertiesWriter.Write(cmbeBayCategory.Text.Substring(cmbeBayCategory.Text.IndexOf("~") + 1))
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(cmbeBayStoreCategory.Text.Substring(cmbeBayStoreCategory.Text.IndexOf("~") + 1))
        PropertiesWriter.Write(separator)
        ' The condition's numeric code, its first four characters. Shorter text, such as none for an
        ' item that is not listed on eBay, is written whole.
        PropertiesWriter.Write(Strings.Left(cmbeBayCondition.Text, 4)) 'Col AO
        PropertiesWriter.Write(separator)
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        PropertiesWriter.Write(txteBayConditionDescription.Text)
        If RadioButton1.Checked = False Then
            PropertiesWriter.Write(Chr(34))
        End If
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("279176060021" & separator)

        PropertiesWriter.Write("90619394021" & separator) 'Col AQ eBay Payment Policy
        PropertiesWriter.Write(cmbeBayShippingPolicy.Text.Substring(cmbeBayShippingPolicy.Text.IndexOf("~") + 1))
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write((chkMAP.Checked = False).ToString)  'AS - Best Offer
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("Anytown")  'AT- City
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("WA")  'AU - State
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("99999")  'AV - Zip Code
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("TRUE")  'AW - Cross Border Trade
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write((chkMAP.Checked = False).ToString) 'AX - Sale Eligible - The eBay template calls it Lot Eligible. Capitalize the word L of Lot to get the template to accept it as a value.
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("032c74d0-b0e2-4442-877F-e1a22438a7fa")  'Outside United States shipping code.
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(ReverbCategoryUUID)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(ReverbCategoryUUID)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(cmbReverbCondition.Text)
        PropertiesWriter.Write(separator)
        ' Two separators in a row leave the Offers Enabled column empty.
        PropertiesWriter.Write(separator) 'AO Offers Enabled
        PropertiesWriter.Write(chkReverbEnabled.Checked.ToString)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtReverbMake.Text)
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtReverbModel.Text) 'v
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtReverbPrice.Text) 'w
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write(txtReverbTitle.Text) 'x
        PropertiesWriter.Write(separator)
        PropertiesWriter.Write("True") 'Col O Taxable
        PropertiesWriter.Write(separator)
        ' Keeps the text before the first "~". With no "~", as for a category with no policy, the
        ' whole text is kept.
        PropertiesWriter.Write(cmbReverbShippingPolicy.Text.Split("~"c)(0) & separator) 'AC - Shipping code
        PropertiesWriter.Write(txtReverbFinish.Text) 'AD Finish or Color
        PropertiesWriter.Write(separator)
        ' Before any category has set them, as for a first item of a category with none of its
        ' own, the ten weights and measures are written as empty fields.
        PropertiesWriter.Write(If(WeightsAndMeasures, New String(separator, 9))) 'AD
        PropertiesWriter.Write(separator) 'AE Local Pickup Available
        PropertiesWriter.Write("FALSE") 'AF Does not Ship
        PropertiesWriter.Write(separator) 'AG Local Pickup Only
        ' WriteLine ends the row, which is why line breaks are stripped from the descriptions.
        PropertiesWriter.WriteLine("TRUE") 'AH Freight
        PropertiesWriter.Flush()
    End Sub
    ''' <summary>
    ''' Writes one row per image. Only the first entry of images is flagged TRUE,TRUE, and the sort
    ''' numbers run 1, 2, 3 in order. Entries in otherimages are never flagged and get no sort
    ''' number. If images is empty, no row is flagged.
    ''' </summary>
    Public Sub Writeimages(images As String(), otherimages As String())
        Dim FirstImage As Boolean = True
        Dim i As Integer

        i = 1
        For Each item As String In images
            ' Backslashes must become slashes before the prefix replacement, since the prefix is
            ' matched with forward slashes. The upload address becomes the public one.
            item = item.Replace("\", "/")  'Convert \ to / for ftp folder
            item = item.Replace(ftpurlstring, urlstring)
            ImagesWriter.Write(txtSKU.Text) 'Col A
            ImagesWriter.Write(",,")
            ImagesWriter.Write(item)
            ImagesWriter.Write(",")
            If FirstImage Then
                ImagesWriter.Write("TRUE,TRUE,FALSE,")
            Else
                ImagesWriter.Write("FALSE,FALSE,TRUE,")
            End If
            FirstImage = False
            ImagesWriter.Write(i.ToString)
            ImagesWriter.WriteLine(",,,,,,")
            i += 1
        Next
        For Each item As String In otherimages
            item = item.Replace("\", "/")  'Convert \ to / for ftp folder
            item = item.Replace(ftpurlstring, urlstring)
            ImagesWriter.Write(txtSKU.Text) 'Col A
            ImagesWriter.Write(",,")
            ImagesWriter.Write(item)
            ImagesWriter.Write(",")
            ImagesWriter.Write("FALSE,FALSE,FALSE,,")
            ImagesWriter.WriteLine(",,,,,,")
        Next
        ImagesWriter.Flush()
    End Sub
    ''' <summary>
    ''' Writes one row per attribute as SKU,name,value. A row is written even when the value is
    ''' empty.
    ''' </summary>
    Public Sub WriteSpecifics()
        Dim brand As String

        ' Maps to the brand names used in this file, so "C.G. Conn" becomes "Conn" and both Selmer
        ' spellings become "Other, Selmer Paris", quoted because of its comma.
        If txtBrand.Text = "C.G. Conn" Then
            brand = "Conn"
        ElseIf txtBrand.Text = "Selmer-Paris" Then
            brand = """Other, Selmer Paris"""
        ElseIf txtBrand.Text = "Selmer Paris" Then
            brand = """Other, Selmer Paris"""
        Else
            brand = txtBrand.Text
        End If

        SpecificsWriter.WriteLine(txtSKU.Text & ",Brand," & brand & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Instrument," & txtInstrument.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",MPN," & txtModel.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Type," & txtType.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Key," & txtKey.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Body Material," & txtBodyMaterial.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Headjoint Material," & txtHeadjointMaterial.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Bell Material," & txtBellMaterial.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Finish," & cmbFinish.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Finish Material," & txtFinishMaterial.Text & ",,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",Experience Level," & cmbExperienceLevel.Text & ",,")
        ' Set Includes is quoted so commas in the list stay in one field. The other values are
        ' written without quotes, except the Selmer brand above.
        SpecificsWriter.WriteLine(txtSKU.Text & ",Set Includes,""" & txtSetIncludes.Text & """,,")
        SpecificsWriter.WriteLine(txtSKU.Text & ",For Instrument," & txtForInstrument.Text & ",,")

        SpecificsWriter.Flush()
    End Sub

End Class
