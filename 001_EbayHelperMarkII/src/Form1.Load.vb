' Sets up the main listing form: on load it makes sure the SellerCloud folders exist on the
' desktop and fills each category, condition and shipping-policy drop-down from the matching
' application setting. Once the user confirms the file dialog, the chosen pictures go into a new
' Form3 chooser as in-memory copies. The three CSV file paths are stamped with the date and time
' at which the form object is built, so each form instance gets its own file names. GetLogoString
' turns a brand name into an image tag that points under the shop's picture address.
Imports System.IO
Imports Microsoft.VisualBasic.Devices
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled on the window's thread and emptied by BackgroundWorker1, so it is a queue that both
    ''' threads may use at once.
    ''' </summary>
    Dim uploads As New System.Collections.Concurrent.ConcurrentQueue(Of UploadyThing)
    Dim urlstring As String = "https://www.music-shop.example/Pics/"
    Dim ftpurlstring As String = "ftp://www.webhost.example/www/music-shop/Pics/"
    Dim SellerCloudPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\SellerCloud"
    Dim SellerCloudPropertiesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) &
                                           "\SellerCloud\Properties\"

    Dim SellerCloudSpecificsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) &
                                             "\SellerCloud\Specifics\"

    Dim SellerCloudImagesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) &
                                           "\SellerCloud\Images\"
    ''' <summary>
    ''' Slashes and colons are not allowed in Windows file names, so they become dashes; a long time
    ''' such as 10:05:30 AM becomes 10-05-30 AM in the name.
    ''' </summary>
    Dim SellerCloudPropertiesFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                           & "\SellerCloud\Properties\" & Now.ToShortDateString.Replace("/", "-") & "-" & Now.ToLongTimeString.Replace(":", "-") & ".csv"
    Dim SellerCloudSpecificsFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                           & "\SellerCloud\Specifics\" & Now.ToShortDateString.Replace("/", "-") & "-" & Now.ToLongTimeString.Replace(":", "-") & ".csv"
    Dim SellerCloudImagesFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                                             & "\SellerCloud\Images\" & Now.ToShortDateString.Replace("/", "-") & "-" & Now.ToLongTimeString.Replace(":", "-") & ".csv"
    Dim removed As Boolean = False
    Dim SelectedPhotos As Integer = 0
    Private Initialized As Boolean = False
    ''' <summary>
    ''' A SortedList keeps its keys in string order, so enumerating it gives the prices sorted by
    ''' key rather than in the order they were added.
    ''' </summary>
    Private Prices As New SortedList(Of String, String)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtDescription.LicenseKey = "YOUR-LICENSE-KEY"
        Me.txtDescription.ShowEditorModeToolbar = True
        Me.txtDescription.ShowFormattingToolbar = True
        Me.txtDescription.ShowStandardToolbar = True
        ' The handler is attached after InitializeComponent, because the editor control does not
        ' exist before that call.
        AddHandler txtDescription.LostFocus, AddressOf txtDescription_LostFocus
    End Sub
    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Puts the window at the top-left corner of the screen.
        Location = New System.Drawing.Point(0, 0)

        ' Directory.CreateDirectory also makes any missing parent folders, and it does nothing for
        ' a folder that already exists.
        If Not Directory.Exists(SellerCloudPath) Then
            Directory.CreateDirectory(SellerCloudPath)
        End If
        If Not Directory.Exists(SellerCloudPropertiesPath) Then
            Directory.CreateDirectory(SellerCloudPropertiesPath)
        End If
        If Not Directory.Exists(SellerCloudSpecificsPath) Then
            Directory.CreateDirectory(SellerCloudSpecificsPath)
        End If

        If Not Directory.Exists(SellerCloudImagesPath) Then
            Directory.CreateDirectory(SellerCloudImagesPath)
        End If


        ' Each drop-down gets the setting's strings in their stored order, added after any items
        ' the designer gave it.
        For Each Item As String In My.Settings.GeneralCategories
            Me.cmbCategory.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.eBayConditions
            Me.cmbeBayCondition.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.eBayCategories
            Me.cmbeBayCategory.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.eBayStoreCategories
            Me.cmbeBayStoreCategory.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.WebsiteCategories
            Me.cmbWebsiteCategories.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.ReverbCategories
            Me.cmbReverbCategory.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.eBayShippingPolicies
            Me.cmbeBayShippingPolicy.Items.Add(Item)
        Next
        For Each Item As String In My.Settings.ReverbShippingPolicies
            Me.cmbReverbShippingPolicy.Items.Add(Item)
        Next
        If Not Directory.Exists(SellerCloudPath) Then
            Directory.CreateDirectory(SellerCloudPath)
        End If

        If Not Directory.Exists(SellerCloudPropertiesPath) Then
            Directory.CreateDirectory(SellerCloudPropertiesPath)
        End If
        If Not Directory.Exists(SellerCloudImagesPath) Then
            Directory.CreateDirectory(SellerCloudImagesPath)
        End If
        If Not Directory.Exists(SellerCloudSpecificsPath) Then
            Directory.CreateDirectory(SellerCloudSpecificsPath)
        End If
        InitializePrices()
        aform2 = New Form2

    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebsiteEnabled.CheckedChanged

    End Sub


    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' A new chooser is made for every confirmed dialog, so only the pictures from this
        ' selection are shown.
        photoChooser = New Form3
        photoChooser.WindowState = FormWindowState.Maximized
        ' FileNames holds every selected path, so this loop adds one picture per path.
        For Each File As String In OpenFileDialog1.FileNames
            Dim LoadedPicture As New Bitmap(File)
            ' Clone returns an Object, which is converted to Bitmap when it is assigned here.
            Dim PictureCopy As Bitmap = LoadedPicture.Clone
            ' The copy is kept, and the picture read from the file is released, so the file can
            ' be moved later.
            LoadedPicture.Dispose()
            ' The full path is the image's key, and the list item uses that same path as both its
            ' text and its image key, which links each tile to its picture.
            photoChooser.ImageList1.Images.Add(File, PictureCopy)
            photoChooser.ListView1.Items.Add(File, File)
        Next
        ' Tiles are 200 by 200 pixels and shown with large icons, so the pictures appear as
        ' thumbnails.
        photoChooser.ListView1.TileSize = New Size(200, 200)
        photoChooser.ListView1.View = View.LargeIcon
        ' TopMost keeps the chooser above this form while the user picks photos.
        photoChooser.TopMost = True
        OpenFileDialog1.Dispose()
        OpenFileDialog1 = Nothing
        System.GC.Collect()
        photoChooser.Show()

    End Sub

    ''' <summary>
    ''' The brand's logo is kept with the shop's pictures, under Logos. The tag holds no comma, tab
    ''' or line break, so it fits in one field of either file format.
    ''' </summary>
    Function GetLogoString(Brand As String) As String
        ' With no brand there is no logo, so an empty string is returned instead of a tag for a
        ' missing picture.
        If Brand = "" Then
            Return ""
        End If
        ' For a brand of X the tag is img with src set to urlstring followed by Logos/X.jpg, in
        ' single quotes.
        Return "<img src='" & urlstring & "Logos/" & Brand & ".jpg'>"
    End Function
End Class
