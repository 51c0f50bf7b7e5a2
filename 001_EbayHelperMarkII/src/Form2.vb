' Loads item templates from XML files and raw item records from tab-separated files, then lets the
' user search both lists and copy a chosen entry into Form1's fields. Load must run first, since
' it creates the two sorted lists that every handler reads. ListBox1 shows template names, which
' are the keys of ItemTemplates. ListBox2 shows "Name,SKU" entries, whose SKU part is the key into
' RawItems. Each search rebuilds its list box from the full collection, so one search never
' narrows the next.
Imports System.IO

Public Class Form2
    ''' <summary>
    ''' Keyed by TemplateName and Nothing until Load has run; being Public, it can be read from
    ''' outside the form.
    ''' </summary>
    Public ItemTemplates As SortedList(Of String, Template)
    ''' <summary>
    ''' Keyed by SKU; the click handlers recover that key from the text after the comma in a
    ''' ListBox2 entry.
    ''' </summary>
    Dim RawItems As SortedList(Of String, RawItem)
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ItemTemplates = New SortedList(Of String, Template)
        RawItems = New SortedList(Of String, RawItem)
        ' Must follow the creation of RawItems, because InitializeRawItems adds to it.
        InitializeRawItems()
        ' One serializer is created once and reused for every template file.
        Dim xser As New System.Xml.Serialization.XmlSerializer(GetType(Template))
        ' Every file in the folder is tried, whatever its extension.
        For Each TemplateFile As String In Directory.GetFiles(My.Settings.TemplateDirectory)
            ' A file that fails to open or deserialize, or whose TemplateName is already a key, is
            ' skipped silently; Add throws before the ListBox1 line, so the list box only shows
            ' names that are in ItemTemplates.
            Try
                Using fstrm As New FileStream(TemplateFile, FileMode.Open)

                    Dim currenttemplate As Template = xser.Deserialize(fstrm)
                    ItemTemplates.Add(currenttemplate.TemplateName, currenttemplate)
                    ListBox1.Items.Add(currenttemplate.TemplateName)
                End Using
            Catch ex As Exception

            End Try
        Next
        ' Places this form against Form1's right edge, top-aligned: Form1 at (100, 50) with width
        ' 800 puts this form at (900, 50).
        Me.Location = New Point(Form1.Location.X + Form1.Width, Form1.Location.Y)
    End Sub
    Private Sub InitializeRawItems()
        Dim rsfile As StreamReader
        ' Reads every file in the raw item folder, one record per line.
        For Each RawItemsFile As String In Directory.GetFiles(My.Settings.RawItemDirectory)
            rsfile = New StreamReader(RawItemsFile)
            Do While Not rsfile.EndOfStream
                ' Each line needs at least four tab-separated fields: SKU, name, an unused third
                ' field, then the description. A shorter line, such as an empty one, is skipped.
                Dim parse() As String = rsfile.ReadLine.Split(vbTab)
                If parse.Length < 4 Then Continue Do
                Dim item As New RawItem
                item.SKU = parse(0)
                item.Name = parse(1)
                item.Description = parse(3)
                ' Items with an empty description are left out of both RawItems and ListBox2.
                If item.Description <> "" Then
                    ' A repeated SKU makes Add throw, so RawItems keeps the first item with that
                    ' SKU; the list box entry below is still added.
                    Try
                        RawItems.Add(item.SKU, item)
                    Catch ex As Exception

                    End Try
                    ' The "Name,SKU" format is what ListBox2_Click and ListBox2_DoubleClick split
                    ' on to find the SKU.
                    ListBox2.Items.Add(item.Name & "," & item.SKU)
                End If

            Loop
            rsfile.Close()
        Next
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' The selected text works as a key because every ListBox1 entry is a TemplateName, whether
        ' it came from Load or from the TextBox1 search.
        Dim CurrentTemplate As Template = ItemTemplates.Item(ListBox1.SelectedItem.ToString)
        Form1.txtTemplateName.Text = CurrentTemplate.TemplateName
        Form1.txtBodyMaterial.Text = CurrentTemplate.BodyMaterial
        Form1.txtBellMaterial.Text = CurrentTemplate.BellMaterial
        Form1.txtBrand.Text = CurrentTemplate.Brand
        Form1.cmbCategory.Text = CurrentTemplate.Category
        Form1.txtDescription.BodyHTML = CurrentTemplate.Description
        Form1.cmbeBayCategory.Text = CurrentTemplate.EbayCategory
        Form1.txteBayConditionDescription.Text = CurrentTemplate.EbayConditionDescription
        Form1.txteBayDescription.Text = CurrentTemplate.EbayDescription
        ' Boolean template fields set the Checked state of check boxes; the others set Text.
        Form1.chkeBayEnabled.Checked = CurrentTemplate.EbayEnabled
        Form1.txteBayPrice.Text = CurrentTemplate.EbayPrice
        Form1.cmbeBayShippingPolicy.Text = CurrentTemplate.EbayShippingPolict
        Form1.cmbeBayStoreCategory.Text = CurrentTemplate.EbayStoreCategory
        Form1.txtTitle.Text = CurrentTemplate.EbayTitle
        Form1.cmbExperienceLevel.Text = CurrentTemplate.ExperienceLevel
        Form1.cmbFinish.Text = CurrentTemplate.Finish
        Form1.txtFinishMaterial.Text = CurrentTemplate.FinishMaterial
        Form1.txtForInstrument.Text = CurrentTemplate.ForInstrument
        Form1.txtHeadjointMaterial.Text = CurrentTemplate.HeadjointMaterial
        Form1.chkHistoric.Checked = CurrentTemplate.Historic
        Form1.txtInstrument.Text = CurrentTemplate.Instrument
        Form1.txtKey.Text = CurrentTemplate.Key
        Form1.chkMAP.Checked = CurrentTemplate.MAP
        Form1.txtModel.Text = CurrentTemplate.Model
        Form1.txtName.Text = CurrentTemplate.ProductName
        Form1.cmbReverbCategory.Text = CurrentTemplate.ReverbCategory
        Form1.cmbReverbCondition.Text = CurrentTemplate.ReverbCondition
        Form1.chkReverbEnabled.Checked = CurrentTemplate.ReverbEnabled
        Form1.txtReverbFinish.Text = CurrentTemplate.ReverbFinish
        Form1.txtReverbMake.Text = CurrentTemplate.ReverbMake
        Form1.txtReverbModel.Text = CurrentTemplate.ReverbModel
        Form1.txtReverbPrice.Text = CurrentTemplate.ReverbPrice
        Form1.cmbReverbShippingPolicy.Text = CurrentTemplate.ReverbShippingPolicy
        Form1.txtReverbTitle.Text = CurrentTemplate.ReverbTitle
        Form1.txtSetIncludes.Text = CurrentTemplate.SetIncludes
        Form1.txtType.Text = CurrentTemplate.Type
        Form1.cmbWebsiteCategories.Text = CurrentTemplate.WebsiteCategory
        Form1.chkWebsiteEnabled.Checked = CurrentTemplate.WebsiteEnabled
        Form1.txtWebsitePrice.Text = CurrentTemplate.WebsitePrice
        ' Only this assignment is guarded: if it throws, the combo box keeps its old text and
        ' every field above has already been copied.
        Try
            Form1.cmbeBayCondition.Text = CurrentTemplate.EbayCondition
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ListBox2_Click(sender As Object, e As EventArgs) Handles ListBox2.Click
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        ' Element 1 is the SKU, so "Alto Sax,AS100" looks up "AS100".
        Dim selector() As String = ListBox2.SelectedItem.ToString.Split(",")
        TextBox4.Text = RawItems.Item(selector(1)).Description
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Search Button
        If TextBox2.Text <> "" Then
            Dim findmultiword As Boolean = False
            Dim terms() As String
            ' A leading quote marks a phrase search; the first and last characters are dropped, so
            ' "alto sax" (with its quotes) gives the terms alto and sax. A lone quote is a plain term.
            If TextBox2.Text(0) = """" AndAlso TextBox2.Text.Length > 1 Then
                findmultiword = True
                ' Input of exactly two characters, such as a quote followed by a, gives an empty
                ' inner string, so the phrase becomes empty and every item matches.
                terms = TextBox2.Text.Substring(1, TextBox2.Text.Length - 2).Split(" ")
            Else
                ' Consecutive spaces produce empty terms, which match every name and so do not
                ' narrow the results.
                terms = TextBox2.Text.Split(" ")
            End If
            ListBox2.Items.Clear()
            ' Maps SKU to Name and is rebuilt from all of RawItems on each search.
            Dim OldItems As New SortedList(Of String, String)
            For Each itm As String In RawItems.Keys
                Dim currentitem As RawItem = RawItems.Item(itm)
                OldItems.Add(currentitem.SKU, currentitem.Name)
            Next
            'Sequential Search
            If Not findmultiword Then
                ' Each pass keeps only names containing the current term, so the result holds
                ' names with every term in any order: "sax alto" still finds "alto sax case".
                For Each term As String In terms
                    OldItems = Search(term, OldItems)
                Next
            Else
                ' The phrase is rebuilt from its terms, so "alto sax" matches "alto sax case" and a
                ' name ending in "alto sax".
                Dim searchby As String = ""
                For Each term In terms
                    searchby = searchby & term
                    searchby = searchby & " "
                Next
                ' Rejoining with single spaces gives back the inner text with trailing spaces
                ' removed.
                OldItems = Search(searchby.TrimEnd(" "c), OldItems)
            End If
            ' The results come out in SKU order, because SortedList orders by key.
            For Each item In OldItems.Keys
                ListBox2.Items.Add(OldItems.Item(item) & "," & item)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns a new list holding the entries whose value contains searchterm and leaves
    ''' startinglist untouched. String.Contains is an ordinal, case-sensitive match, so "Sax" does
    ''' not find "sax".
    ''' </summary>
    Private Function Search(searchterm As String, startinglist As SortedList(Of String, String)) As SortedList(Of String, String)
        'sequential search select a list of potential raw items
        ' this is used by the search box
        Dim newitems As New SortedList(Of String, String)
        For Each itm As String In startinglist.Keys
            Dim currentitem As String = startinglist.Item(itm)
            If currentitem.Contains(searchterm) Then
                newitems.Add(itm, currentitem)
            End If
        Next
        Return newitems
    End Function

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        Dim selection() As String = ListBox2.SelectedItem.ToString.Split(",")
        ' Overwrites only Form1's name and description; its other fields keep their current
        ' values.
        Form1.txtName.Text = RawItems.Item(selection(1)).Name
        Form1.txtDescription.BodyHTML = RawItems.Item(selection(1)).Description
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs the same search as Button1 when Enter is released in TextBox2. KeyData equals
    ''' Keys.Enter only when no modifier key is held.
    ''' </summary>
    Private Sub TextBox2_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyUp
        'Search Button
        If e.KeyData = Keys.Enter Then
            If TextBox2.Text <> "" Then
                Dim findmultiword As Boolean = False
                Dim terms() As String
                If TextBox2.Text(0) = """" AndAlso TextBox2.Text.Length > 1 Then
                    findmultiword = True
                    terms = TextBox2.Text.Substring(1, TextBox2.Text.Length - 2).Split(" ")
                Else
                    terms = TextBox2.Text.Split(" ")
                End If
                ListBox2.Items.Clear()
                Dim OldItems As New SortedList(Of String, String)
                For Each itm As String In RawItems.Keys
                    Dim currentitem As RawItem = RawItems.Item(itm)
                    OldItems.Add(currentitem.SKU, currentitem.Name)
                Next
                'Sequential Search
                If Not findmultiword Then
                    For Each term As String In terms
                        OldItems = Search(term, OldItems)
                    Next
                Else
                    Dim searchby As String = ""
                    For Each term In terms
                        searchby = searchby & term
                        searchby = searchby & " "
                    Next
                    OldItems = Search(searchby.TrimEnd(" "c), OldItems)
                End If
                For Each item In OldItems.Keys
                    ListBox2.Items.Add(OldItems.Item(item) & "," & item)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same search over template names for ListBox1 when Enter is released in TextBox1.
    ''' </summary>
    Private Sub TextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyData = Keys.Enter Then
            If TextBox1.Text <> "" Then
                Dim findmultiword As Boolean = False
                Dim terms() As String
                If TextBox1.Text(0) = """" AndAlso TextBox1.Text.Length > 1 Then
                    findmultiword = True
                    terms = TextBox1.Text.Substring(1, TextBox1.Text.Length - 2).Split(" ")
                Else
                    terms = TextBox1.Text.Split(" ")
                End If
                ListBox1.Items.Clear()
                Dim OldItems As New SortedList(Of String, String)
                For Each itm As String In ItemTemplates.Keys
                    Dim currentitem As Template = ItemTemplates.Item(itm)
                    ' Key and value are both the TemplateName, so the results are sorted by name
                    ' and each entry is a key that ListBox1_DoubleClick can look up.
                    OldItems.Add(currentitem.TemplateName, currentitem.TemplateName)
                Next
                'Sequential Search
                If Not findmultiword Then
                    For Each term As String In terms
                        OldItems = Search(term, OldItems)
                    Next
                Else
                    Dim searchby As String = ""
                    For Each term In terms
                        searchby = searchby & term
                        searchby = searchby & " "
                    Next
                    OldItems = Search(searchby.TrimEnd(" "c), OldItems)
                End If
                For Each item In OldItems.Keys
                    ListBox1.Items.Add(OldItems.Item(item))
                Next

            End If
        End If
    End Sub
End Class
