Partial Public Class Form1

    ' Mono raises a tab's Enter again at each move of focus inside it: the tab whose Enter handler
    ' last ran, so that each handler runs once for each entry into its tab.
    Private enteredTab As TabPage

    ''' <summary>
    ''' Each time a tab is selected the marker is cleared, so the next Enter of any tab, TabPage2
    ''' included, runs its handler body once more.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        enteredTab = Nothing
    End Sub

    ''' <summary>
    ''' The condition text carries a five-character prefix before the name, so "3000 Used" gives
    ''' "Used". That name picks the eBay condition description and the matching Reverb condition.
    ''' </summary>
    Private Sub cmbeBayCondition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbeBayCondition.SelectedIndexChanged
        Select Case cmbeBayCondition.Text.Substring(5)

            Case "New"
                txteBayConditionDescription.Text = "This instrument Is brand New in the manufacturer's packaging and has never been played."
                cmbReverbCondition.Text = "New"
            Case "Certified - Refurbished"
                txteBayConditionDescription.Text = "This instrument is completely as new and has been quality-control checked by our technical staff. Includes a two-year warranty through eBay."
                cmbReverbCondition.Text = "Mint"
            Case "Open Box"
                txteBayConditionDescription.Text = "This instrument is a demo or display model and is like new. Includes a two year warranty serviced through our shop."
                cmbReverbCondition.Text = "Mint"
            Case "Manufacturer refurbished"
                ' This case clears the description, so no text from the previously chosen
                ' condition is left in the box.
                txteBayConditionDescription.Text = ""
                cmbReverbCondition.Text = "Excellent"
            Case "Seller refurbished"
                txteBayConditionDescription.Text = "This instrument has had a full overhaul in our shop that includes complete replacement of pads for woodwind instruments, dedenting as appropriate for brass instruments, oiling and professional setup. "
                cmbReverbCondition.Text = "Excellent"

            Case "Used"
                txteBayConditionDescription.Text = "Just serviced in our shop! This instrument is in excellent playing condition."
                cmbReverbCondition.Text = "Excellent"

            ' This case leaves the Reverb condition as it already was. A name not listed in any
            ' case changes neither field.
            Case "For parts or not working"
                txteBayConditionDescription.Text = "This instrument is not represented as being in working condition and may be missing parts. Please see photos and ask questions before bidding."
        End Select
    End Sub

    ''' <summary>
    ''' Fills the eBay tab from the General tab: the description, the title, the eBay price, and a
    ''' shipping policy chosen by website category and price.
    ''' </summary>
    Private Sub TabPage2_Enter(sender As Object, e As EventArgs) Handles TabPage2.Enter
        ' Later focus moves inside the tab return here at once. The body runs again only after
        ' TabControl1_Selected resets enteredTab.
        If enteredTab Is TabPage2 Then Return
        enteredTab = TabPage2

        'Set Ebay Description
        txteBayDescription.Text = txtDescription.BodyHTML

        'Set Ebay Title
        txtTitle.Text = txtName.Text

        'Set Ebay Pricing

        Dim webprice As Double
        Try 'There's a price...
            ' The eBay price is the website price raised by a tenth and rounded to a whole number:
            ' 2000 gives CInt(2200.0) = 2200. Empty or non-numeric text makes CInt throw, which
            ' sends control to the Catch.
            txteBayPrice.Text = CInt(CInt(txtWebsitePrice.Text) * 1.1).ToString

        Catch ex As Exception 'Web price is empty
            ' On a missing price the handler returns here, so the eBay price and shipping policy
            ' keep their earlier values. enteredTab stays set until another tab is selected.
            MsgBox("Please add a price!")
            TabPage1.Focus()
            Return
        End Try

        ' The tiers below use the unrounded price. For example, 1499.60 is below 1500 and takes
        ' the first tier, although its eBay price comes out as CInt(1500 * 1.1) = 1650.
        webprice = CDbl(txtWebsitePrice.Text)

        'Set Ebay Shipping Policy

        Select Case cmbWebsiteCategories.Text


            ' Categories fall into five size bands, each with four price tiers. A category in no
            ' band leaves the shipping policy unchanged.
            Case "A Clarinets", "Bb Clarinets", "C Flutes", "Eb Clarinets", "English Horns", "Oboes", "Piccolos"

                ' Each bound is exclusive: a price of exactly 1500 goes to the next tier, and 5000
                ' or more takes the last one.
                If webprice < 1500 Then
                    cmbeBayShippingPolicy.Text = "Small1500~90629354021"
                ElseIf webprice < 3000 Then
                    cmbeBayShippingPolicy.Text = "Small3000~90629378021"
                ElseIf webprice < 5000 Then
                    cmbeBayShippingPolicy.Text = "Small5000~90629388021"
                Else
                    cmbeBayShippingPolicy.Text = "Small10000~90629407021"
                End If

            ' The test saxophone, priced at 2000, falls in this band's second tier.
            Case "Alto Clarinets / Basset Horns", "Alto Saxophones", "Bb Trumpets", "C Trumpets", "Cornets", "Flugelhorns", "Harmony Flutes", "Harmony Trumpets", "Soprano Saxophones"

                If webprice < 1500 Then
                    cmbeBayShippingPolicy.Text = "Medium1500~90629414021"
                ElseIf webprice < 3000 Then
                    cmbeBayShippingPolicy.Text = "Medium3000~90629424021"
                ElseIf webprice < 5000 Then
                    cmbeBayShippingPolicy.Text = "Medium5000~90629430021"
                Else
                    cmbeBayShippingPolicy.Text = "Medium10000~248823074021"
                End If


            ' The tier bounds are the same as in the bands above; only the policy names differ.
            Case "Alto Horns", "Baritone Horns", "Bass Clarinets", "Bass Trombones", "Bassoons", "Double French Horns", "Double Horns", "Euphoniums", "Marching Brass", "Single French Horns", "Tenor Horns", "Tenor Saxophones", "Tenor Trombones", "Triple French Horns"
                If webprice < 1500 Then
                    cmbeBayShippingPolicy.Text = "Large1500~90629524021"
                ElseIf webprice < 3000 Then
                    cmbeBayShippingPolicy.Text = "Large3000~90629533021"
                ElseIf webprice < 5000 Then
                    cmbeBayShippingPolicy.Text = "Large5000~90629544021"
                Else
                    cmbeBayShippingPolicy.Text = "Large10000~90629502021"
                End If


            Case "Baritone Saxophones", "Contra Alto / Bass Clarinets", "Sarrusophones"
                If webprice < 1500 Then
                    cmbeBayShippingPolicy.Text = "Huge1500~90629565021"
                ElseIf webprice < 3000 Then
                    cmbeBayShippingPolicy.Text = "Huge3000~90629571021"
                ElseIf webprice < 5000 Then
                    cmbeBayShippingPolicy.Text = "Huge5000~90629577021"
                Else
                    cmbeBayShippingPolicy.Text = "Huge10000~90629589021"
                End If
            Case "Sousaphones", "Tubas"
                If webprice < 1500 Then
                    cmbeBayShippingPolicy.Text = "Gigantic1500~90629599021"
                ElseIf webprice < 3000 Then
                    cmbeBayShippingPolicy.Text = "Gigantic3000~90629611021"
                ElseIf webprice < 5000 Then
                    cmbeBayShippingPolicy.Text = "Gigantic5000~90629619021"
                Else
                    cmbeBayShippingPolicy.Text = "Gigantic10000~90629623021"
                End If
        End Select


    End Sub
End Class
