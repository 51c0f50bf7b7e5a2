' Fills the listing form with default category, shipping and size values for the chosen category,
' and starts photo selection. FillCategoryFields maps the text of cmbCategory to eBay, eBay store
' and Reverb category text, a Reverb category UUID, a Reverb shipping policy and a
' WeightsAndMeasures string. It writes these into form controls and shared form fields. The photo
' button's click handler runs one-time file setup and applies those defaults before resetting
' LogoString and Photos and showing a multi-select file dialog. A case leaves untouched any value
' it does not assign, so a field can still hold the value from an earlier category.
Option Strict Off
Option Explicit On

Imports System.DirectoryServices
Imports BaiqiSoft.HtmlEditorControl
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports SixLabors.ImageSharp
Imports SixLabors.ImageSharp.Formats.Jpeg
Imports SixLabors.ImageSharp.Formats
Imports SixLabors.ImageSharp.PixelFormats
Imports DropNet
Imports System.Net.Mail
Imports System.ServiceModel.Syndication
Imports Helper_Functions.Common.Data
Imports Ebay_Helper_Mark_II.FileSystem
Imports Ebay_Helper_Mark_II.Functions
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports System.Reflection.Metadata
Imports Ebay_Helper_Mark_II.Reverb


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets default field values from cmbCategory.Text by exact label match; each case assigns only
    ''' some of the fields, and the rest keep their current contents.
    ''' </summary>
    Public Sub FillCategoryFields()
        ' There is no Case Else, so a category text that matches no label leaves every control and
        ' field unchanged.
        Select Case cmbCategory.Text
            Case "Accessories"
                cmbWebsiteCategories.Text = ""
                ' eBay and store category texts use the form "name~id", with the number after the
                ' tilde; the Reverb shipping policy text reverses this as "id~name".
                cmbeBayCategory.Text = "Woodwind Parts and Accessories~47097"
                cmbeBayStoreCategory.Text = "Other Items~4578835017"
                cmbReverbCategory.Text = "Band and Orchestra - Woodwind Accessories"
                ReverbCategoryUUID = "62835d2e-ac92-41fc-9b8d-4aba8c1c25d5"
                cmbReverbShippingPolicy.Text = "2836~Woodwind Accessories"
                ' WeightsAndMeasures is ten values joined by separator. Here it is
                ' 0,0,0,1,0,5,5,5,1,0 in that order, and the Saxophones case gives
                ' 0,0,0,18,0,36,16,10,18,0.
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "1" & separator & "0" & separator & "5" & separator & "5" & separator & "5" & separator & "1" & separator & "0"

            ' Unlike Accessories, the instrument cases such as this one never assign
            ' cmbWebsiteCategories, so it keeps whatever text it already had.
            Case "Alto/Tenor/Baritone Horns"
                cmbeBayCategory.Text = "Baritones~179014"
                cmbeBayStoreCategory.Text = "Euphonia~13737979"
                cmbReverbCategory.Text = "Band and Orchestra - Baritone"
                ReverbCategoryUUID = "aefe60d2-6b9e-461c-9952-85d084f4b919"
                cmbReverbShippingPolicy.Text = "2851~Euphoniums"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "25" & separator & "0" & separator & "36" & separator & "24" & separator & "18" & separator & "25" & separator & "0"
            ' Bassoons sets all five category-related values plus weights, the same full pattern
            ' used by the other wind and brass instrument cases.
            Case "Bassoons"
                cmbeBayCategory.Text = "Bassoons~16227"
                cmbeBayStoreCategory.Text = "Bassoons~13737982"
                cmbReverbCategory.Text = "Band and Orchestra - Bassoons"
                ReverbCategoryUUID = "5d1a7016-8c02-4b22-8094-101c4d897bb4"
                cmbReverbShippingPolicy.Text = "2849~Bassoons"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "16" & separator & "0" & separator & "30" & separator & "14" & separator & "8" & separator & "16" & separator & "0"

            ' Brass Accessories uses the same WeightsAndMeasures values as Accessories and
            ' Woodwind Accessories, but it has its own eBay, store and Reverb categories.
            Case "Brass Accessories"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = "Brass Parts & Accessories~41398"
                cmbeBayStoreCategory.Text = "Brass Mouthpieces and Accessories~4578832017"
                cmbReverbCategory.Text = "Band and Orchestra - Brass Accessories"
                ReverbCategoryUUID = "dcd03dd7-e1bf-4fb9-84a5-0e5126a3fc64"
                cmbReverbShippingPolicy.Text = "2852~Brass Accessories"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "1" & separator & "0" & separator & "5" & separator & "5" & separator & "5" & separator & "1" & separator & "0"
            ' This case and the other blank-only cases clear just the four category combos.
            ' ReverbCategoryUUID, cmbReverbShippingPolicy and WeightsAndMeasures keep their
            ' previous values. For example, choosing Saxophones and then Cable leaves the
            ' saxophone UUID, shipping policy and weights in place.
            Case "Cable"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            ' Cellos clears the eBay category, Reverb category and shipping policy but sets a
            ' store category. It leaves cmbWebsiteCategories, ReverbCategoryUUID and
            ' WeightsAndMeasures as they were.
            Case "Cellos"
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = "Other Items~4578835017"
                cmbReverbCategory.Text = ""
                cmbReverbShippingPolicy.Text = ""
            Case "Clarinets/Basset horns"
                cmbeBayCategory.Text = "Clarinets~47096"
                cmbeBayStoreCategory.Text = "Clarinets~13737977"
                cmbReverbCategory.Text = "Band and Orchestra - Clarinets"
                ReverbCategoryUUID = "fa60a987-584a-4731-9471-99d90c45a4d3"
                cmbReverbShippingPolicy.Text = "2846~Clarinets"
                ' Clarinets, Oboes and Oboes/English Horns share the same weights string:
                ' 0,0,0,7,0,18,12,8,7,0.
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "7" & separator & "0" & separator & "18" & separator & "12" & separator & "8" & separator & "7" & separator & "0"
            Case "Euphoniums/Baritones/Tenor Horns"
                ' This case uses the same store category, Reverb category, UUID, shipping policy and
                ' weights as Alto/Tenor/Baritone Horns, but a different eBay category id.
                cmbeBayCategory.Text = "Baritones~159943"
                cmbeBayStoreCategory.Text = "Euphonia~13737979"
                cmbReverbCategory.Text = "Band and Orchestra - Baritone"
                ReverbCategoryUUID = "aefe60d2-6b9e-461c-9952-85d084f4b919"
                cmbReverbShippingPolicy.Text = "2851~Euphoniums"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "25" & separator & "0" & separator & "36" & separator & "24" & separator & "18" & separator & "25" & separator & "0"
            Case "Flutes/Piccolos"
                cmbeBayCategory.Text = "Flutes~10183"
                cmbeBayStoreCategory.Text = "Flutes~13737976"
                cmbReverbCategory.Text = "Band and Orchestra - Flutes"
                ReverbCategoryUUID = "bf495fa4-f89f-4b09-9c54-ede0d086a226"
                cmbReverbShippingPolicy.Text = "2845~Flutes"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "4" & separator & "0" & separator & "20" & separator & "6" & separator & "6" & separator & "4" & separator & "0"
            Case "French horns"
                cmbeBayCategory.Text = "French Horns~16215"
                cmbeBayStoreCategory.Text = "French Horns~13737980"
                cmbReverbCategory.Text = "Band and Orchestra - French Horns"
                ReverbCategoryUUID = "bf70811f-7934-42ec-83b3-d75d51a265e1"
                cmbReverbShippingPolicy.Text = "2842~French Horns"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "30" & separator & "0" & separator & "30" & separator & "20" & separator & "18" & separator & "30" & separator & "0"

            Case "Guitar Accessories"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Keyboard Accessories"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Lighting"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Merch"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Metronomes"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Misc"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Music Stands"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Musical Keyboards"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Oboes"
                cmbeBayCategory.Text = "Oboes~112678"
                cmbeBayStoreCategory.Text = "Oboes~13737981"
                cmbReverbCategory.Text = "Band and Orchestra - Oboes"
                ReverbCategoryUUID = "a256fd82-ab99-4c7e-9fed-9f3b912b52e3"
                cmbReverbShippingPolicy.Text = "2847~Oboes"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "7" & separator & "0" & separator & "18" & separator & "12" & separator & "8" & separator & "7" & separator & "0"
            ' This case assigns exactly the same values as the Oboes case, so both labels give
            ' identical defaults.
            Case "Oboes/English Horns"
                cmbeBayCategory.Text = "Oboes~112678"
                cmbeBayStoreCategory.Text = "Oboes~13737981"
                cmbReverbCategory.Text = "Band and Orchestra - Oboes"
                ReverbCategoryUUID = "a256fd82-ab99-4c7e-9fed-9f3b912b52e3"
                cmbReverbShippingPolicy.Text = "2847~Oboes"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "7" & separator & "0" & separator & "18" & separator & "12" & separator & "8" & separator & "7" & separator & "0"
            Case "Pianica"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Saxophones"
                cmbeBayCategory.Text = "Saxophones~16231"
                cmbeBayStoreCategory.Text = "Saxophones~13737973"
                cmbReverbCategory.Text = "Band and Orchestra - Saxophones"
                ReverbCategoryUUID = "5c89d4ef-7652-4f89-b766-bb257e746099"
                cmbReverbShippingPolicy.Text = "2848~Saxophones"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "18" & separator & "0" & separator & "36" & separator & "16" & separator & "10" & separator & "18" & separator & "0"
            Case "String Accessories"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
            Case "Trombones"
                cmbeBayCategory.Text = "Trombones~16216"
                cmbeBayStoreCategory.Text = "Trombones~13737975"
                cmbReverbCategory.Text = "Band and Orchestra - Trombones"
                ReverbCategoryUUID = "4ca764aa-56d7-42a6-80cc-75d125ab4d97"
                cmbReverbShippingPolicy.Text = "2843~Trombones"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "20" & separator & "0" & separator & "40" & separator & "13" & separator & "16" & separator & "20" & separator & "0"
            Case "Trumpets/Cornets/Flugelhorns"
                cmbeBayCategory.Text = "Trumpets~16214"
                ' The store category text is assembled with separator between its three parts, so
                ' its exact text depends on the value of separator.
                cmbeBayStoreCategory.Text = "Trumpets" & separator & " Cornets" & separator & " Flugelhorns~13737974"
                cmbReverbCategory.Text = "Band and Orchestra - Trumpets"
                ReverbCategoryUUID = "d1c7768e-068d-4b0f-8e3d-b4e7be71a751"
                cmbReverbShippingPolicy.Text = "2841~Trumpets"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "15" & separator & "0" & separator & "25" & separator & "15" & separator & "10" & separator & "15" & separator & "0"
            Case "Tubas/Sousaphones"
                cmbeBayCategory.Text = "Tubas~179015"
                cmbeBayStoreCategory.Text = "Tubas~13737978"
                cmbReverbCategory.Text = "Band and Orchestra - Tubas"
                ReverbCategoryUUID = "7e3c8eb2-b638-47cc-a4c6-d7171a358305"
                cmbReverbShippingPolicy.Text = "2844~Tubas"
                ' Tubas/Sousaphones has the largest values in the table: 60 in the fourth and
                ' ninth positions and 48 in the sixth.
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "60" & separator & "0" & separator & "48" & separator & "24" & separator & "24" & separator & "60" & separator & "0"
            ' Violas and Violins clear the four category combos but do set a weights string. They
            ' leave ReverbCategoryUUID and the shipping policy from any earlier selection.
            Case "Violas"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "7" & separator & "0" & separator & "27" & separator & "14" & separator & "8" & separator & "7" & separator & "0"
            Case "Violins"
                cmbWebsiteCategories.Text = ""
                cmbeBayCategory.Text = ""
                cmbeBayStoreCategory.Text = ""
                cmbReverbCategory.Text = ""
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "7" & separator & "0" & separator & "27" & separator & "14" & separator & "8" & separator & "7" & separator & "0"
            Case "Woodwind Accessories"
                cmbWebsiteCategories.Text = ""
                ' This case shares its eBay category and Reverb shipping policy with the
                ' Accessories case, but it sets a different store category and a different
                ' ReverbCategoryUUID.
                cmbeBayCategory.Text = "Woodwind Parts and Accessories~47097"
                cmbeBayStoreCategory.Text = "Woodwind Mouthpieces and Accessories~4578833017"
                cmbReverbCategory.Text = "Band and Orchestra - Woodwind Accessories"
                ReverbCategoryUUID = "0aa66738-2512-4952-8626-4edec26c7a01"
                cmbReverbShippingPolicy.Text = "2836~Woodwind Accessories"
                WeightsAndMeasures = "0" & separator & "0" & separator & "0" & separator & "1" & separator & "0" & separator & "5" & separator & "5" & separator & "5" & separator & "1" & separator & "0"

        End Select
    End Sub
    ''' <summary>
    ''' Prepares a new photo selection. It runs file setup once, applies category defaults, disables
    ''' the two radio buttons, computes the logo text from the brand, empties the photo list and
    ''' opens a multi-select file dialog.
    ''' </summary>
    Private Sub btnSelect24Photos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect24Photos.Click
        Try
            ' Initialized is set only after InitializeFiles returns. If setup throws, the flag
            ' stays False and the next click tries setup again.
            If Not Initialized Then
                InitializeFiles()
                Initialized = True
            End If
            ' Category defaults are applied on every click, before the dialog opens, so they
            ' reflect whatever category is selected at that moment.
            FillCategoryFields()
            ' Selecting one of these categories will set a listing to immediately go on sale.  The field is left blank so it can never go on sale.
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            ' A new dialog is created on each click, so no file selection from an earlier click
            ' carries over.
            OpenFileDialog1 = New OpenFileDialog
            OpenFileDialog1.Multiselect = True
            ' LogoString is derived from the current brand text at click time; changing the brand
            ' afterwards does not update it until the next click.
            LogoString = GetLogoString(txtBrand.Text)
            ' Each click replaces Photos with a new empty list. The 24 is only an initial
            ' capacity, so the list can still grow past 24 entries.
            Photos = New List(Of String)(24)
            OpenFileDialog1.ShowDialog()
            ' The dialog reference is dropped right after ShowDialog returns, so any code that
            ' reads the chosen files must do so while the dialog is still open.
            OpenFileDialog1 = Nothing
            ' GC.Collect forces a collection once the dialog is released.
            GC.Collect()
        Catch ex As Exception
            ' Any failure, including one from InitializeFiles or FillCategoryFields, is shown only as
            ' a message box, and the click ends without opening the dialog.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
