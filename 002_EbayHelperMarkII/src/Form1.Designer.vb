<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.chkHistoric = New System.Windows.Forms.CheckBox()
        Me.chkWebsiteEnabled = New System.Windows.Forms.CheckBox()
        Me.cmbWebsiteCategories = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWebsitePrice = New System.Windows.Forms.TextBox()
        Me.chkMAP = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New BaiqiSoft.HtmlEditorControl.MstHtmlEditor()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmbeBayShippingPolicy = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkeBayEnabled = New System.Windows.Forms.CheckBox()
        Me.cmbeBayCondition = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txteBayConditionDescription = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbeBayStoreCategory = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbeBayCategory = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txteBayPrice = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txteBayDescription = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtFinishMaterial = New System.Windows.Forms.TextBox()
        Me.cmbFinish = New System.Windows.Forms.ComboBox()
        Me.txtForInstrument = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtSetIncludes = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbExperienceLevel = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBellMaterial = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtHeadjointMaterial = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtBodyMaterial = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtInstrument = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBrand = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtReverbFinish = New System.Windows.Forms.TextBox()
        Me.cmbReverbShippingPolicy = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtReverbTitle = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtReverbPrice = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtReverbModel = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtReverbMake = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkReverbEnabled = New System.Windows.Forms.CheckBox()
        Me.cmbReverbCondition = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbReverbCategory = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnSaveTemplate = New System.Windows.Forms.Button()
        Me.txtTemplateName = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1050, 594)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.RadioButton2)
        Me.TabPage1.Controls.Add(Me.RadioButton1)
        Me.TabPage1.Controls.Add(Me.chkHistoric)
        Me.TabPage1.Controls.Add(Me.chkWebsiteEnabled)
        Me.TabPage1.Controls.Add(Me.cmbWebsiteCategories)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtWebsitePrice)
        Me.TabPage1.Controls.Add(Me.chkMAP)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmbCategory)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtDescription)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1042, 566)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(901, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 52)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Download All Templates"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(901, 397)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(123, 19)
        Me.RadioButton2.TabIndex = 16
        Me.RadioButton2.Text = "Comma Separated"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(901, 372)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(98, 19)
        Me.RadioButton1.TabIndex = 15
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Tab Separated"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'chkHistoric
        '
        Me.chkHistoric.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHistoric.AutoSize = True
        Me.chkHistoric.Location = New System.Drawing.Point(901, 146)
        Me.chkHistoric.Name = "chkHistoric"
        Me.chkHistoric.Size = New System.Drawing.Size(133, 19)
        Me.chkHistoric.TabIndex = 14
        Me.chkHistoric.Text = "Historic Instrument?"
        Me.chkHistoric.UseVisualStyleBackColor = True
        '
        'chkWebsiteEnabled
        '
        Me.chkWebsiteEnabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkWebsiteEnabled.AutoSize = True
        Me.chkWebsiteEnabled.Checked = True
        Me.chkWebsiteEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWebsiteEnabled.Location = New System.Drawing.Point(901, 207)
        Me.chkWebsiteEnabled.Name = "chkWebsiteEnabled"
        Me.chkWebsiteEnabled.Size = New System.Drawing.Size(113, 19)
        Me.chkWebsiteEnabled.TabIndex = 13
        Me.chkWebsiteEnabled.Text = "Website Enabled"
        Me.chkWebsiteEnabled.UseVisualStyleBackColor = True
        '
        'cmbWebsiteCategories
        '
        Me.cmbWebsiteCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbWebsiteCategories.FormattingEnabled = True
        Me.cmbWebsiteCategories.Location = New System.Drawing.Point(901, 326)
        Me.cmbWebsiteCategories.Name = "cmbWebsiteCategories"
        Me.cmbWebsiteCategories.Size = New System.Drawing.Size(121, 23)
        Me.cmbWebsiteCategories.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(901, 308)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 15)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Website Categories"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(901, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Website Price"
        '
        'txtWebsitePrice
        '
        Me.txtWebsitePrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebsitePrice.Location = New System.Drawing.Point(901, 262)
        Me.txtWebsitePrice.Name = "txtWebsitePrice"
        Me.txtWebsitePrice.Size = New System.Drawing.Size(100, 23)
        Me.txtWebsitePrice.TabIndex = 9
        '
        'chkMAP
        '
        Me.chkMAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMAP.AutoSize = True
        Me.chkMAP.Location = New System.Drawing.Point(901, 171)
        Me.chkMAP.Name = "chkMAP"
        Me.chkMAP.Size = New System.Drawing.Size(95, 19)
        Me.chkMAP.TabIndex = 8
        Me.chkMAP.Text = "Is MAP Item?"
        Me.chkMAP.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(638, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Category"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(638, 49)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(216, 23)
        Me.cmbCategory.TabIndex = 4
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(222, 49)
        Me.txtName.MaxLength = 80
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(351, 23)
        Me.txtName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(222, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Product Name"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.DataSource = Nothing
        Me.txtDescription.Location = New System.Drawing.Point(0, 115)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ShowEditorModeToolbar = False
        Me.txtDescription.ShowFormattingToolbar = False
        Me.txtDescription.ShowStandardToolbar = False
        Me.txtDescription.Size = New System.Drawing.Size(895, 451)
        Me.txtDescription.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmbeBayShippingPolicy)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.chkeBayEnabled)
        Me.TabPage2.Controls.Add(Me.cmbeBayCondition)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txteBayConditionDescription)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.cmbeBayStoreCategory)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.cmbeBayCategory)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txteBayPrice)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txteBayDescription)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtTitle)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1042, 566)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "eBay"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmbeBayShippingPolicy
        '
        Me.cmbeBayShippingPolicy.FormattingEnabled = True
        Me.cmbeBayShippingPolicy.Location = New System.Drawing.Point(161, 471)
        Me.cmbeBayShippingPolicy.Name = "cmbeBayShippingPolicy"
        Me.cmbeBayShippingPolicy.Size = New System.Drawing.Size(711, 23)
        Me.cmbeBayShippingPolicy.TabIndex = 16
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(22, 474)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(117, 15)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "eBay Shipping Policy"
        '
        'chkeBayEnabled
        '
        Me.chkeBayEnabled.AutoSize = True
        Me.chkeBayEnabled.Checked = True
        Me.chkeBayEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkeBayEnabled.Location = New System.Drawing.Point(688, 79)
        Me.chkeBayEnabled.Name = "chkeBayEnabled"
        Me.chkeBayEnabled.Size = New System.Drawing.Size(96, 19)
        Me.chkeBayEnabled.TabIndex = 14
        Me.chkeBayEnabled.Text = "eBay Enabled"
        Me.chkeBayEnabled.UseVisualStyleBackColor = True
        '
        'cmbeBayCondition
        '
        Me.cmbeBayCondition.FormattingEnabled = True
        Me.cmbeBayCondition.Location = New System.Drawing.Point(452, 340)
        Me.cmbeBayCondition.Name = "cmbeBayCondition"
        Me.cmbeBayCondition.Size = New System.Drawing.Size(170, 23)
        Me.cmbeBayCondition.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(349, 343)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "eBay Condition"
        '
        'txteBayConditionDescription
        '
        Me.txteBayConditionDescription.Location = New System.Drawing.Point(22, 370)
        Me.txteBayConditionDescription.Multiline = True
        Me.txteBayConditionDescription.Name = "txteBayConditionDescription"
        Me.txteBayConditionDescription.Size = New System.Drawing.Size(850, 84)
        Me.txteBayConditionDescription.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 343)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(151, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "eBay Condition Description"
        '
        'cmbeBayStoreCategory
        '
        Me.cmbeBayStoreCategory.FormattingEnabled = True
        Me.cmbeBayStoreCategory.Location = New System.Drawing.Point(688, 40)
        Me.cmbeBayStoreCategory.Name = "cmbeBayStoreCategory"
        Me.cmbeBayStoreCategory.Size = New System.Drawing.Size(184, 23)
        Me.cmbeBayStoreCategory.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(688, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "eBay Store Category"
        '
        'cmbeBayCategory
        '
        Me.cmbeBayCategory.FormattingEnabled = True
        Me.cmbeBayCategory.Location = New System.Drawing.Point(478, 40)
        Me.cmbeBayCategory.Name = "cmbeBayCategory"
        Me.cmbeBayCategory.Size = New System.Drawing.Size(186, 23)
        Me.cmbeBayCategory.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(478, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "eBay Category"
        '
        'txteBayPrice
        '
        Me.txteBayPrice.Location = New System.Drawing.Point(349, 40)
        Me.txteBayPrice.Name = "txteBayPrice"
        Me.txteBayPrice.Size = New System.Drawing.Size(100, 23)
        Me.txteBayPrice.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(349, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "eBay Price"
        '
        'txteBayDescription
        '
        Me.txteBayDescription.Location = New System.Drawing.Point(22, 112)
        Me.txteBayDescription.Multiline = True
        Me.txteBayDescription.Name = "txteBayDescription"
        Me.txteBayDescription.Size = New System.Drawing.Size(850, 209)
        Me.txteBayDescription.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "eBay Description"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(22, 40)
        Me.txtTitle.MaxLength = 80
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(297, 23)
        Me.txtTitle.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "eBay Title"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.txtFinishMaterial)
        Me.TabPage3.Controls.Add(Me.cmbFinish)
        Me.TabPage3.Controls.Add(Me.txtForInstrument)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.txtSetIncludes)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.cmbExperienceLevel)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.txtBellMaterial)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtHeadjointMaterial)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.txtBodyMaterial)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.txtKey)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtType)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtModel)
        Me.TabPage3.Controls.Add(Me.lblModel)
        Me.TabPage3.Controls.Add(Me.txtInstrument)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtBrand)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1042, 566)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "eBay Item Specifics"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(578, 184)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 15)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Finish Material "
        '
        'txtFinishMaterial
        '
        Me.txtFinishMaterial.Location = New System.Drawing.Point(687, 181)
        Me.txtFinishMaterial.Name = "txtFinishMaterial"
        Me.txtFinishMaterial.Size = New System.Drawing.Size(172, 23)
        Me.txtFinishMaterial.TabIndex = 10
        '
        'cmbFinish
        '
        Me.cmbFinish.FormattingEnabled = True
        Me.cmbFinish.Items.AddRange(New Object() {"Lacquered", "Plated", "Satin", "Matte", "Unfinished"})
        Me.cmbFinish.Location = New System.Drawing.Point(687, 129)
        Me.cmbFinish.Name = "cmbFinish"
        Me.cmbFinish.Size = New System.Drawing.Size(171, 23)
        Me.cmbFinish.TabIndex = 9
        '
        'txtForInstrument
        '
        Me.txtForInstrument.Location = New System.Drawing.Point(148, 301)
        Me.txtForInstrument.Name = "txtForInstrument"
        Me.txtForInstrument.Size = New System.Drawing.Size(187, 23)
        Me.txtForInstrument.TabIndex = 13
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(26, 304)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 15)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "For Instrument"
        '
        'txtSetIncludes
        '
        Me.txtSetIncludes.Location = New System.Drawing.Point(148, 251)
        Me.txtSetIncludes.Name = "txtSetIncludes"
        Me.txtSetIncludes.Size = New System.Drawing.Size(187, 23)
        Me.txtSetIncludes.TabIndex = 12
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(21, 254)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 15)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Set Includes"
        '
        'cmbExperienceLevel
        '
        Me.cmbExperienceLevel.FormattingEnabled = True
        Me.cmbExperienceLevel.Items.AddRange(New Object() {"Beginner", "Advanced", "Expert"})
        Me.cmbExperienceLevel.Location = New System.Drawing.Point(148, 198)
        Me.cmbExperienceLevel.Name = "cmbExperienceLevel"
        Me.cmbExperienceLevel.Size = New System.Drawing.Size(187, 23)
        Me.cmbExperienceLevel.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(21, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(94, 15)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Experience Level"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(578, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Finish"
        '
        'txtBellMaterial
        '
        Me.txtBellMaterial.Location = New System.Drawing.Point(689, 78)
        Me.txtBellMaterial.Name = "txtBellMaterial"
        Me.txtBellMaterial.Size = New System.Drawing.Size(169, 23)
        Me.txtBellMaterial.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(578, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 15)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Bell Material"
        '
        'txtHeadjointMaterial
        '
        Me.txtHeadjointMaterial.Location = New System.Drawing.Point(689, 25)
        Me.txtHeadjointMaterial.Name = "txtHeadjointMaterial"
        Me.txtHeadjointMaterial.Size = New System.Drawing.Size(169, 23)
        Me.txtHeadjointMaterial.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(578, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 15)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Headjoint Material"
        '
        'txtBodyMaterial
        '
        Me.txtBodyMaterial.Location = New System.Drawing.Point(383, 131)
        Me.txtBodyMaterial.Name = "txtBodyMaterial"
        Me.txtBodyMaterial.Size = New System.Drawing.Size(160, 23)
        Me.txtBodyMaterial.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(255, 131)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Body Material"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(79, 131)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(126, 23)
        Me.txtKey.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Key"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(383, 78)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(160, 23)
        Me.txtType.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(255, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 15)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Type"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(79, 78)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(126, 23)
        Me.txtModel.TabIndex = 3
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(21, 81)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(41, 15)
        Me.lblModel.TabIndex = 4
        Me.lblModel.Text = "Model"
        '
        'txtInstrument
        '
        Me.txtInstrument.Location = New System.Drawing.Point(383, 25)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.Size(160, 23)
        Me.txtInstrument.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(255, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 15)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Instrument "
        '
        'txtBrand
        '
        Me.txtBrand.Location = New System.Drawing.Point(79, 25)
        Me.txtBrand.Name = "txtBrand"
        Me.txtBrand.Size = New System.Drawing.Size(126, 23)
        Me.txtBrand.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Brand"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.txtReverbFinish)
        Me.TabPage4.Controls.Add(Me.cmbReverbShippingPolicy)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.txtReverbTitle)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.txtReverbPrice)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.txtReverbModel)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.txtReverbMake)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.chkReverbEnabled)
        Me.TabPage4.Controls.Add(Me.cmbReverbCondition)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.cmbReverbCategory)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1042, 566)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Reverb"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(24, 127)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 15)
        Me.Label33.TabIndex = 16
        Me.Label33.Text = "Reverb Finish"
        '
        'txtReverbFinish
        '
        Me.txtReverbFinish.Location = New System.Drawing.Point(138, 124)
        Me.txtReverbFinish.Name = "txtReverbFinish"
        Me.txtReverbFinish.Size = New System.Drawing.Size(182, 23)
        Me.txtReverbFinish.TabIndex = 15
        '
        'cmbReverbShippingPolicy
        '
        Me.cmbReverbShippingPolicy.FormattingEnabled = True
        Me.cmbReverbShippingPolicy.Items.AddRange(New Object() {"5c89d4ef-7652-4f89-b766-bb257e746099: Band and Orchestra - Saxophones"})
        Me.cmbReverbShippingPolicy.Location = New System.Drawing.Point(171, 221)
        Me.cmbReverbShippingPolicy.Name = "cmbReverbShippingPolicy"
        Me.cmbReverbShippingPolicy.Size = New System.Drawing.Size(671, 23)
        Me.cmbReverbShippingPolicy.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(24, 224)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(128, 15)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Reverb Shipping Policy"
        '
        'txtReverbTitle
        '
        Me.txtReverbTitle.Location = New System.Drawing.Point(137, 167)
        Me.txtReverbTitle.Name = "txtReverbTitle"
        Me.txtReverbTitle.Size = New System.Drawing.Size(705, 23)
        Me.txtReverbTitle.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(24, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 15)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Reverb Title"
        '
        'txtReverbPrice
        '
        Me.txtReverbPrice.Location = New System.Drawing.Point(719, 82)
        Me.txtReverbPrice.Name = "txtReverbPrice"
        Me.txtReverbPrice.Size = New System.Drawing.Size(123, 23)
        Me.txtReverbPrice.TabIndex = 10
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(641, 85)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 15)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Reverb Price"
        '
        'txtReverbModel
        '
        Me.txtReverbModel.Location = New System.Drawing.Point(465, 82)
        Me.txtReverbModel.Name = "txtReverbModel"
        Me.txtReverbModel.Size = New System.Drawing.Size(143, 23)
        Me.txtReverbModel.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(360, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 15)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Reverb Model"
        '
        'txtReverbMake
        '
        Me.txtReverbMake.Location = New System.Drawing.Point(137, 82)
        Me.txtReverbMake.Name = "txtReverbMake"
        Me.txtReverbMake.Size = New System.Drawing.Size(183, 23)
        Me.txtReverbMake.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(24, 85)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 15)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Reverb Make"
        '
        'chkReverbEnabled
        '
        Me.chkReverbEnabled.AutoSize = True
        Me.chkReverbEnabled.Checked = True
        Me.chkReverbEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReverbEnabled.Location = New System.Drawing.Point(641, 22)
        Me.chkReverbEnabled.Name = "chkReverbEnabled"
        Me.chkReverbEnabled.Size = New System.Drawing.Size(104, 19)
        Me.chkReverbEnabled.TabIndex = 4
        Me.chkReverbEnabled.Text = "ReverbEnabled"
        Me.chkReverbEnabled.UseVisualStyleBackColor = True
        '
        'cmbReverbCondition
        '
        Me.cmbReverbCondition.FormattingEnabled = True
        Me.cmbReverbCondition.Items.AddRange(New Object() {"New", "Mint", "Excellent", "Non Functioning"})
        Me.cmbReverbCondition.Location = New System.Drawing.Point(465, 18)
        Me.cmbReverbCondition.Name = "cmbReverbCondition"
        Me.cmbReverbCondition.Size = New System.Drawing.Size(143, 23)
        Me.cmbReverbCondition.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(360, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 15)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Reverb Condition"
        '
        'cmbReverbCategory
        '
        Me.cmbReverbCategory.FormattingEnabled = True
        Me.cmbReverbCategory.Location = New System.Drawing.Point(137, 18)
        Me.cmbReverbCategory.Name = "cmbReverbCategory"
        Me.cmbReverbCategory.Size = New System.Drawing.Size(183, 23)
        Me.cmbReverbCategory.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(24, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Reverb Category"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnSaveTemplate)
        Me.TabPage5.Controls.Add(Me.txtTemplateName)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1042, 566)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Upload"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnSaveTemplate
        '
        Me.btnSaveTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveTemplate.Location = New System.Drawing.Point(769, 34)
        Me.btnSaveTemplate.Name = "btnSaveTemplate"
        Me.btnSaveTemplate.Size = New System.Drawing.Size(202, 23)
        Me.btnSaveTemplate.TabIndex = 10
        Me.btnSaveTemplate.Text = "Save As Template"
        Me.btnSaveTemplate.UseVisualStyleBackColor = True
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplateName.Location = New System.Drawing.Point(643, 35)
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.Size = New System.Drawing.Size(120, 23)
        Me.txtTemplateName.TabIndex = 9
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(200, 200)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1050, 594)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbCategory As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtWebsitePrice As TextBox
    Friend WithEvents chkMAP As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txteBayDescription As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbeBayStoreCategory As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbeBayCategory As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txteBayPrice As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txteBayConditionDescription As TextBox
    Friend WithEvents cmbeBayCondition As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtBrand As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtKey As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtType As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtModel As TextBox
    Friend WithEvents lblModel As Label
    Friend WithEvents txtInstrument As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtBellMaterial As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtHeadjointMaterial As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtBodyMaterial As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents cmbWebsiteCategories As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents txtSetIncludes As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents cmbExperienceLevel As ComboBox
    Friend WithEvents cmbReverbCategory As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents chkWebsiteEnabled As CheckBox
    Friend WithEvents chkeBayEnabled As CheckBox
    Friend WithEvents chkReverbEnabled As CheckBox
    Friend WithEvents cmbReverbCondition As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtReverbTitle As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtReverbPrice As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtReverbModel As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtReverbMake As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents cmbeBayShippingPolicy As ComboBox
    Friend WithEvents txtForInstrument As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents cmbReverbShippingPolicy As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents txtFinishMaterial As TextBox
    Friend WithEvents cmbFinish As ComboBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtReverbFinish As TextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents chkHistoric As CheckBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents txtTemplateName As TextBox
    Friend WithEvents btnSaveTemplate As Button
    Friend WithEvents Button1 As Button
    Friend txtDescription As BaiqiSoft.HtmlEditorControl.MstHtmlEditor
End Class
