Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        lblPrices = New Label()
        Button4 = New Button()
        Button3 = New Button()
        Button2 = New Button()
        btnTemplates = New Button()
        RadioButton2 = New RadioButton()
        RadioButton1 = New RadioButton()
        chkHistoric = New CheckBox()
        chkWebsiteEnabled = New CheckBox()
        cmbWebsiteCategories = New ComboBox()
        Label20 = New Label()
        Label5 = New Label()
        txtWebsitePrice = New TextBox()
        chkMAP = New CheckBox()
        Label4 = New Label()
        Label3 = New Label()
        cmbCategory = New ComboBox()
        txtName = New TextBox()
        Label2 = New Label()
        txtSKU = New TextBox()
        Label1 = New Label()
        txtDescription = New BaiqiSoft.HtmlEditorControl.MstHtmlEditor()
        TabPage2 = New TabPage()
        cmbeBayShippingPolicy = New ComboBox()
        Label30 = New Label()
        chkeBayEnabled = New CheckBox()
        cmbeBayCondition = New ComboBox()
        Label12 = New Label()
        txteBayConditionDescription = New TextBox()
        Label11 = New Label()
        cmbeBayStoreCategory = New ComboBox()
        Label10 = New Label()
        cmbeBayCategory = New ComboBox()
        Label9 = New Label()
        txteBayPrice = New TextBox()
        Label8 = New Label()
        txteBayDescription = New TextBox()
        Label7 = New Label()
        txtTitle = New TextBox()
        Label6 = New Label()
        TabPage3 = New TabPage()
        Label34 = New Label()
        txtFinishMaterial = New TextBox()
        cmbFinish = New ComboBox()
        txtForInstrument = New TextBox()
        Label31 = New Label()
        txtSetIncludes = New TextBox()
        Label23 = New Label()
        cmbExperienceLevel = New ComboBox()
        Label22 = New Label()
        Label21 = New Label()
        txtBellMaterial = New TextBox()
        Label19 = New Label()
        txtHeadjointMaterial = New TextBox()
        Label18 = New Label()
        txtBodyMaterial = New TextBox()
        Label17 = New Label()
        txtKey = New TextBox()
        Label16 = New Label()
        txtType = New TextBox()
        Label15 = New Label()
        txtModel = New TextBox()
        lblModel = New Label()
        txtInstrument = New TextBox()
        Label14 = New Label()
        txtBrand = New TextBox()
        Label13 = New Label()
        TabPage4 = New TabPage()
        Label33 = New Label()
        txtReverbFinish = New TextBox()
        cmbReverbShippingPolicy = New ComboBox()
        Label32 = New Label()
        txtReverbTitle = New TextBox()
        Label29 = New Label()
        txtReverbPrice = New TextBox()
        Label28 = New Label()
        txtReverbModel = New TextBox()
        Label27 = New Label()
        txtReverbMake = New TextBox()
        Label26 = New Label()
        chkReverbEnabled = New CheckBox()
        cmbReverbCondition = New ComboBox()
        Label25 = New Label()
        cmbReverbCategory = New ComboBox()
        Label24 = New Label()
        TabPage5 = New TabPage()
        btnSaveTemplate = New Button()
        txtTemplateName = New TextBox()
        btnSelect24Photos = New Button()
        Button1 = New Button()
        ImageList1 = New ImageList(components)
        BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        OpenFileDialog1 = New OpenFileDialog()
        FolderBrowserDialog1 = New FolderBrowserDialog()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        TabPage3.SuspendLayout()
        TabPage4.SuspendLayout()
        TabPage5.SuspendLayout()
        SuspendLayout()
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Controls.Add(TabPage5)
        TabControl1.Dock = DockStyle.Fill
        TabControl1.Location = New Point(0, 0)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1050, 594)
        TabControl1.TabIndex = 0
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(lblPrices)
        TabPage1.Controls.Add(Button4)
        TabPage1.Controls.Add(Button3)
        TabPage1.Controls.Add(Button2)
        TabPage1.Controls.Add(btnTemplates)
        TabPage1.Controls.Add(RadioButton2)
        TabPage1.Controls.Add(RadioButton1)
        TabPage1.Controls.Add(chkHistoric)
        TabPage1.Controls.Add(chkWebsiteEnabled)
        TabPage1.Controls.Add(cmbWebsiteCategories)
        TabPage1.Controls.Add(Label20)
        TabPage1.Controls.Add(Label5)
        TabPage1.Controls.Add(txtWebsitePrice)
        TabPage1.Controls.Add(chkMAP)
        TabPage1.Controls.Add(Label4)
        TabPage1.Controls.Add(Label3)
        TabPage1.Controls.Add(cmbCategory)
        TabPage1.Controls.Add(txtName)
        TabPage1.Controls.Add(Label2)
        TabPage1.Controls.Add(txtSKU)
        TabPage1.Controls.Add(Label1)
        TabPage1.Controls.Add(txtDescription)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(1042, 566)
        TabPage1.TabIndex = 0
        TabPage1.Text = "General"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' lblPrices
        ' 
        lblPrices.AutoSize = True
        lblPrices.Location = New Point(29, 72)
        lblPrices.Name = "lblPrices"
        lblPrices.Size = New Size(0, 15)
        lblPrices.TabIndex = 23
        ' 
        ' Button4
        ' 
        Button4.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button4.Location = New Point(904, 64)
        Button4.Name = "Button4"
        Button4.Size = New Size(117, 23)
        Button4.TabIndex = 22
        Button4.Text = "Prices Directory"
        Button4.UseVisualStyleBackColor = True
        ' 
        ' Button3
        ' 
        Button3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button3.Location = New Point(901, 6)
        Button3.Name = "Button3"
        Button3.Size = New Size(123, 23)
        Button3.TabIndex = 20
        Button3.Text = "Raw Item Directory"
        Button3.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button2.Location = New Point(901, 96)
        Button2.Name = "Button2"
        Button2.Size = New Size(120, 44)
        Button2.TabIndex = 19
        Button2.Text = "Show Template Browser"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' btnTemplates
        ' 
        btnTemplates.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnTemplates.Location = New Point(901, 35)
        btnTemplates.Name = "btnTemplates"
        btnTemplates.Size = New Size(123, 23)
        btnTemplates.TabIndex = 18
        btnTemplates.Text = "Template Directory"
        btnTemplates.UseVisualStyleBackColor = True
        ' 
        ' RadioButton2
        ' 
        RadioButton2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        RadioButton2.AutoSize = True
        RadioButton2.Location = New Point(901, 397)
        RadioButton2.Name = "RadioButton2"
        RadioButton2.Size = New Size(123, 19)
        RadioButton2.TabIndex = 16
        RadioButton2.Text = "Comma Separated"
        RadioButton2.UseVisualStyleBackColor = True
        ' 
        ' RadioButton1
        ' 
        RadioButton1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        RadioButton1.AutoSize = True
        RadioButton1.Checked = True
        RadioButton1.Location = New Point(901, 372)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New Size(98, 19)
        RadioButton1.TabIndex = 15
        RadioButton1.TabStop = True
        RadioButton1.Text = "Tab Separated"
        RadioButton1.UseVisualStyleBackColor = True
        ' 
        ' chkHistoric
        ' 
        chkHistoric.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        chkHistoric.AutoSize = True
        chkHistoric.Location = New Point(901, 146)
        chkHistoric.Name = "chkHistoric"
        chkHistoric.Size = New Size(133, 19)
        chkHistoric.TabIndex = 14
        chkHistoric.Text = "Historic Instrument?"
        chkHistoric.UseVisualStyleBackColor = True
        ' 
        ' chkWebsiteEnabled
        ' 
        chkWebsiteEnabled.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        chkWebsiteEnabled.AutoSize = True
        chkWebsiteEnabled.Checked = True
        chkWebsiteEnabled.CheckState = CheckState.Checked
        chkWebsiteEnabled.Location = New Point(901, 207)
        chkWebsiteEnabled.Name = "chkWebsiteEnabled"
        chkWebsiteEnabled.Size = New Size(113, 19)
        chkWebsiteEnabled.TabIndex = 13
        chkWebsiteEnabled.Text = "Website Enabled"
        chkWebsiteEnabled.UseVisualStyleBackColor = True
        ' 
        ' cmbWebsiteCategories
        ' 
        cmbWebsiteCategories.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        cmbWebsiteCategories.FormattingEnabled = True
        cmbWebsiteCategories.Location = New Point(901, 326)
        cmbWebsiteCategories.Name = "cmbWebsiteCategories"
        cmbWebsiteCategories.Size = New Size(121, 23)
        cmbWebsiteCategories.TabIndex = 12
        ' 
        ' Label20
        ' 
        Label20.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label20.AutoSize = True
        Label20.Location = New Point(901, 308)
        Label20.Name = "Label20"
        Label20.Size = New Size(108, 15)
        Label20.TabIndex = 11
        Label20.Text = "Website Categories"
        ' 
        ' Label5
        ' 
        Label5.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label5.AutoSize = True
        Label5.Location = New Point(901, 244)
        Label5.Name = "Label5"
        Label5.Size = New Size(78, 15)
        Label5.TabIndex = 10
        Label5.Text = "Website Price"
        ' 
        ' txtWebsitePrice
        ' 
        txtWebsitePrice.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        txtWebsitePrice.Location = New Point(901, 262)
        txtWebsitePrice.Name = "txtWebsitePrice"
        txtWebsitePrice.Size = New Size(100, 23)
        txtWebsitePrice.TabIndex = 9
        ' 
        ' chkMAP
        ' 
        chkMAP.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        chkMAP.AutoSize = True
        chkMAP.Location = New Point(901, 171)
        chkMAP.Name = "chkMAP"
        chkMAP.Size = New Size(95, 19)
        chkMAP.TabIndex = 8
        chkMAP.Text = "Is MAP Item?"
        chkMAP.UseVisualStyleBackColor = True
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(29, 97)
        Label4.Name = "Label4"
        Label4.Size = New Size(67, 15)
        Label4.TabIndex = 7
        Label4.Text = "Description"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(638, 20)
        Label3.Name = "Label3"
        Label3.Size = New Size(55, 15)
        Label3.TabIndex = 5
        Label3.Text = "Category"
        ' 
        ' cmbCategory
        ' 
        cmbCategory.FormattingEnabled = True
        cmbCategory.Location = New Point(638, 49)
        cmbCategory.Name = "cmbCategory"
        cmbCategory.Size = New Size(216, 23)
        cmbCategory.TabIndex = 4
        ' 
        ' txtName
        ' 
        txtName.Location = New Point(222, 49)
        txtName.MaxLength = 80
        txtName.Name = "txtName"
        txtName.Size = New Size(351, 23)
        txtName.TabIndex = 3
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(222, 20)
        Label2.Name = "Label2"
        Label2.Size = New Size(84, 15)
        Label2.TabIndex = 2
        Label2.Text = "Product Name"
        ' 
        ' txtSKU
        ' 
        txtSKU.Location = New Point(29, 49)
        txtSKU.Name = "txtSKU"
        txtSKU.Size = New Size(134, 23)
        txtSKU.TabIndex = 1
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(29, 20)
        Label1.Name = "Label1"
        Label1.Size = New Size(112, 15)
        Label1.TabIndex = 0
        Label1.Text = "Product Master SKU"
        ' 
        ' txtDescription
        ' 
        txtDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtDescription.DataSource = Nothing
        txtDescription.Location = New Point(0, 115)
        txtDescription.Name = "txtDescription"
        txtDescription.Size = New Size(895, 451)
        txtDescription.TabIndex = 0
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(cmbeBayShippingPolicy)
        TabPage2.Controls.Add(Label30)
        TabPage2.Controls.Add(chkeBayEnabled)
        TabPage2.Controls.Add(cmbeBayCondition)
        TabPage2.Controls.Add(Label12)
        TabPage2.Controls.Add(txteBayConditionDescription)
        TabPage2.Controls.Add(Label11)
        TabPage2.Controls.Add(cmbeBayStoreCategory)
        TabPage2.Controls.Add(Label10)
        TabPage2.Controls.Add(cmbeBayCategory)
        TabPage2.Controls.Add(Label9)
        TabPage2.Controls.Add(txteBayPrice)
        TabPage2.Controls.Add(Label8)
        TabPage2.Controls.Add(txteBayDescription)
        TabPage2.Controls.Add(Label7)
        TabPage2.Controls.Add(txtTitle)
        TabPage2.Controls.Add(Label6)
        TabPage2.Location = New Point(4, 24)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(1042, 566)
        TabPage2.TabIndex = 1
        TabPage2.Text = "eBay"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' cmbeBayShippingPolicy
        ' 
        cmbeBayShippingPolicy.FormattingEnabled = True
        cmbeBayShippingPolicy.Location = New Point(161, 471)
        cmbeBayShippingPolicy.Name = "cmbeBayShippingPolicy"
        cmbeBayShippingPolicy.Size = New Size(711, 23)
        cmbeBayShippingPolicy.TabIndex = 16
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Location = New Point(22, 474)
        Label30.Name = "Label30"
        Label30.Size = New Size(117, 15)
        Label30.TabIndex = 15
        Label30.Text = "eBay Shipping Policy"
        ' 
        ' chkeBayEnabled
        ' 
        chkeBayEnabled.AutoSize = True
        chkeBayEnabled.Checked = True
        chkeBayEnabled.CheckState = CheckState.Checked
        chkeBayEnabled.Location = New Point(688, 79)
        chkeBayEnabled.Name = "chkeBayEnabled"
        chkeBayEnabled.Size = New Size(96, 19)
        chkeBayEnabled.TabIndex = 14
        chkeBayEnabled.Text = "eBay Enabled"
        chkeBayEnabled.UseVisualStyleBackColor = True
        ' 
        ' cmbeBayCondition
        ' 
        cmbeBayCondition.FormattingEnabled = True
        cmbeBayCondition.Location = New Point(452, 340)
        cmbeBayCondition.Name = "cmbeBayCondition"
        cmbeBayCondition.Size = New Size(170, 23)
        cmbeBayCondition.TabIndex = 13
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(349, 343)
        Label12.Name = "Label12"
        Label12.Size = New Size(88, 15)
        Label12.TabIndex = 12
        Label12.Text = "eBay Condition"
        ' 
        ' txteBayConditionDescription
        ' 
        txteBayConditionDescription.Location = New Point(22, 370)
        txteBayConditionDescription.Multiline = True
        txteBayConditionDescription.Name = "txteBayConditionDescription"
        txteBayConditionDescription.Size = New Size(850, 84)
        txteBayConditionDescription.TabIndex = 11
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(22, 343)
        Label11.Name = "Label11"
        Label11.Size = New Size(151, 15)
        Label11.TabIndex = 10
        Label11.Text = "eBay Condition Description"
        ' 
        ' cmbeBayStoreCategory
        ' 
        cmbeBayStoreCategory.FormattingEnabled = True
        cmbeBayStoreCategory.Location = New Point(688, 40)
        cmbeBayStoreCategory.Name = "cmbeBayStoreCategory"
        cmbeBayStoreCategory.Size = New Size(184, 23)
        cmbeBayStoreCategory.TabIndex = 9
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(688, 13)
        Label10.Name = "Label10"
        Label10.Size = New Size(113, 15)
        Label10.TabIndex = 8
        Label10.Text = "eBay Store Category"
        ' 
        ' cmbeBayCategory
        ' 
        cmbeBayCategory.FormattingEnabled = True
        cmbeBayCategory.Location = New Point(478, 40)
        cmbeBayCategory.Name = "cmbeBayCategory"
        cmbeBayCategory.Size = New Size(186, 23)
        cmbeBayCategory.TabIndex = 7
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(478, 13)
        Label9.Name = "Label9"
        Label9.Size = New Size(83, 15)
        Label9.TabIndex = 6
        Label9.Text = "eBay Category"
        ' 
        ' txteBayPrice
        ' 
        txteBayPrice.Location = New Point(349, 40)
        txteBayPrice.Name = "txteBayPrice"
        txteBayPrice.Size = New Size(100, 23)
        txteBayPrice.TabIndex = 5
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(349, 13)
        Label8.Name = "Label8"
        Label8.Size = New Size(61, 15)
        Label8.TabIndex = 4
        Label8.Text = "eBay Price"
        ' 
        ' txteBayDescription
        ' 
        txteBayDescription.Location = New Point(22, 112)
        txteBayDescription.Multiline = True
        txteBayDescription.Name = "txteBayDescription"
        txteBayDescription.Size = New Size(850, 209)
        txteBayDescription.TabIndex = 3
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(22, 83)
        Label7.Name = "Label7"
        Label7.Size = New Size(95, 15)
        Label7.TabIndex = 2
        Label7.Text = "eBay Description"
        ' 
        ' txtTitle
        ' 
        txtTitle.Location = New Point(22, 40)
        txtTitle.MaxLength = 80
        txtTitle.Name = "txtTitle"
        txtTitle.Size = New Size(297, 23)
        txtTitle.TabIndex = 1
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(22, 13)
        Label6.Name = "Label6"
        Label6.Size = New Size(57, 15)
        Label6.TabIndex = 0
        Label6.Text = "eBay Title"
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(Label34)
        TabPage3.Controls.Add(txtFinishMaterial)
        TabPage3.Controls.Add(cmbFinish)
        TabPage3.Controls.Add(txtForInstrument)
        TabPage3.Controls.Add(Label31)
        TabPage3.Controls.Add(txtSetIncludes)
        TabPage3.Controls.Add(Label23)
        TabPage3.Controls.Add(cmbExperienceLevel)
        TabPage3.Controls.Add(Label22)
        TabPage3.Controls.Add(Label21)
        TabPage3.Controls.Add(txtBellMaterial)
        TabPage3.Controls.Add(Label19)
        TabPage3.Controls.Add(txtHeadjointMaterial)
        TabPage3.Controls.Add(Label18)
        TabPage3.Controls.Add(txtBodyMaterial)
        TabPage3.Controls.Add(Label17)
        TabPage3.Controls.Add(txtKey)
        TabPage3.Controls.Add(Label16)
        TabPage3.Controls.Add(txtType)
        TabPage3.Controls.Add(Label15)
        TabPage3.Controls.Add(txtModel)
        TabPage3.Controls.Add(lblModel)
        TabPage3.Controls.Add(txtInstrument)
        TabPage3.Controls.Add(Label14)
        TabPage3.Controls.Add(txtBrand)
        TabPage3.Controls.Add(Label13)
        TabPage3.Location = New Point(4, 24)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(1042, 566)
        TabPage3.TabIndex = 2
        TabPage3.Text = "eBay Item Specifics"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' Label34
        ' 
        Label34.AutoSize = True
        Label34.Location = New Point(578, 184)
        Label34.Name = "Label34"
        Label34.Size = New Size(87, 15)
        Label34.TabIndex = 26
        Label34.Text = "Finish Material "
        ' 
        ' txtFinishMaterial
        ' 
        txtFinishMaterial.Location = New Point(687, 181)
        txtFinishMaterial.Name = "txtFinishMaterial"
        txtFinishMaterial.Size = New Size(172, 23)
        txtFinishMaterial.TabIndex = 10
        ' 
        ' cmbFinish
        ' 
        cmbFinish.FormattingEnabled = True
        cmbFinish.Items.AddRange(New Object() {"Lacquered", "Plated", "Satin", "Matte", "Unfinished"})
        cmbFinish.Location = New Point(687, 129)
        cmbFinish.Name = "cmbFinish"
        cmbFinish.Size = New Size(171, 23)
        cmbFinish.TabIndex = 9
        ' 
        ' txtForInstrument
        ' 
        txtForInstrument.Location = New Point(148, 301)
        txtForInstrument.Name = "txtForInstrument"
        txtForInstrument.Size = New Size(187, 23)
        txtForInstrument.TabIndex = 13
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.Location = New Point(26, 304)
        Label31.Name = "Label31"
        Label31.Size = New Size(85, 15)
        Label31.TabIndex = 22
        Label31.Text = "For Instrument"
        ' 
        ' txtSetIncludes
        ' 
        txtSetIncludes.Location = New Point(148, 251)
        txtSetIncludes.Name = "txtSetIncludes"
        txtSetIncludes.Size = New Size(187, 23)
        txtSetIncludes.TabIndex = 12
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Location = New Point(21, 254)
        Label23.Name = "Label23"
        Label23.Size = New Size(70, 15)
        Label23.TabIndex = 20
        Label23.Text = "Set Includes"
        ' 
        ' cmbExperienceLevel
        ' 
        cmbExperienceLevel.FormattingEnabled = True
        cmbExperienceLevel.Items.AddRange(New Object() {"Beginner", "Advanced", "Expert"})
        cmbExperienceLevel.Location = New Point(148, 198)
        cmbExperienceLevel.Name = "cmbExperienceLevel"
        cmbExperienceLevel.Size = New Size(187, 23)
        cmbExperienceLevel.TabIndex = 11
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Location = New Point(21, 201)
        Label22.Name = "Label22"
        Label22.Size = New Size(94, 15)
        Label22.TabIndex = 18
        Label22.Text = "Experience Level"
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Location = New Point(578, 131)
        Label21.Name = "Label21"
        Label21.Size = New Size(38, 15)
        Label21.TabIndex = 16
        Label21.Text = "Finish"
        ' 
        ' txtBellMaterial
        ' 
        txtBellMaterial.Location = New Point(689, 78)
        txtBellMaterial.Name = "txtBellMaterial"
        txtBellMaterial.Size = New Size(169, 23)
        txtBellMaterial.TabIndex = 8
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Location = New Point(578, 81)
        Label19.Name = "Label19"
        Label19.Size = New Size(72, 15)
        Label19.TabIndex = 14
        Label19.Text = "Bell Material"
        ' 
        ' txtHeadjointMaterial
        ' 
        txtHeadjointMaterial.Location = New Point(689, 25)
        txtHeadjointMaterial.Name = "txtHeadjointMaterial"
        txtHeadjointMaterial.Size = New Size(169, 23)
        txtHeadjointMaterial.TabIndex = 7
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Location = New Point(578, 28)
        Label18.Name = "Label18"
        Label18.Size = New Size(105, 15)
        Label18.TabIndex = 12
        Label18.Text = "Headjoint Material"
        ' 
        ' txtBodyMaterial
        ' 
        txtBodyMaterial.Location = New Point(383, 131)
        txtBodyMaterial.Name = "txtBodyMaterial"
        txtBodyMaterial.Size = New Size(160, 23)
        txtBodyMaterial.TabIndex = 6
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(255, 131)
        Label17.Name = "Label17"
        Label17.Size = New Size(80, 15)
        Label17.TabIndex = 10
        Label17.Text = "Body Material"
        ' 
        ' txtKey
        ' 
        txtKey.Location = New Point(79, 131)
        txtKey.Name = "txtKey"
        txtKey.Size = New Size(126, 23)
        txtKey.TabIndex = 5
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(21, 131)
        Label16.Name = "Label16"
        Label16.Size = New Size(26, 15)
        Label16.TabIndex = 8
        Label16.Text = "Key"
        ' 
        ' txtType
        ' 
        txtType.Location = New Point(383, 78)
        txtType.Name = "txtType"
        txtType.Size = New Size(160, 23)
        txtType.TabIndex = 4
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(255, 81)
        Label15.Name = "Label15"
        Label15.Size = New Size(31, 15)
        Label15.TabIndex = 6
        Label15.Text = "Type"
        ' 
        ' txtModel
        ' 
        txtModel.Location = New Point(79, 78)
        txtModel.Name = "txtModel"
        txtModel.Size = New Size(126, 23)
        txtModel.TabIndex = 3
        ' 
        ' lblModel
        ' 
        lblModel.AutoSize = True
        lblModel.Location = New Point(21, 81)
        lblModel.Name = "lblModel"
        lblModel.Size = New Size(41, 15)
        lblModel.TabIndex = 4
        lblModel.Text = "Model"
        ' 
        ' txtInstrument
        ' 
        txtInstrument.Location = New Point(383, 25)
        txtInstrument.Name = "txtInstrument"
        txtInstrument.Size = New Size(160, 23)
        txtInstrument.TabIndex = 2
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(255, 28)
        Label14.Name = "Label14"
        Label14.Size = New Size(68, 15)
        Label14.TabIndex = 2
        Label14.Text = "Instrument "
        ' 
        ' txtBrand
        ' 
        txtBrand.Location = New Point(79, 25)
        txtBrand.Name = "txtBrand"
        txtBrand.Size = New Size(126, 23)
        txtBrand.TabIndex = 1
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(21, 28)
        Label13.Name = "Label13"
        Label13.Size = New Size(38, 15)
        Label13.TabIndex = 0
        Label13.Text = "Brand"
        ' 
        ' TabPage4
        ' 
        TabPage4.Controls.Add(Label33)
        TabPage4.Controls.Add(txtReverbFinish)
        TabPage4.Controls.Add(cmbReverbShippingPolicy)
        TabPage4.Controls.Add(Label32)
        TabPage4.Controls.Add(txtReverbTitle)
        TabPage4.Controls.Add(Label29)
        TabPage4.Controls.Add(txtReverbPrice)
        TabPage4.Controls.Add(Label28)
        TabPage4.Controls.Add(txtReverbModel)
        TabPage4.Controls.Add(Label27)
        TabPage4.Controls.Add(txtReverbMake)
        TabPage4.Controls.Add(Label26)
        TabPage4.Controls.Add(chkReverbEnabled)
        TabPage4.Controls.Add(cmbReverbCondition)
        TabPage4.Controls.Add(Label25)
        TabPage4.Controls.Add(cmbReverbCategory)
        TabPage4.Controls.Add(Label24)
        TabPage4.Location = New Point(4, 24)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New Size(1042, 566)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Reverb"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' Label33
        ' 
        Label33.AutoSize = True
        Label33.Location = New Point(24, 127)
        Label33.Name = "Label33"
        Label33.Size = New Size(77, 15)
        Label33.TabIndex = 16
        Label33.Text = "Reverb Finish"
        ' 
        ' txtReverbFinish
        ' 
        txtReverbFinish.Location = New Point(138, 124)
        txtReverbFinish.Name = "txtReverbFinish"
        txtReverbFinish.Size = New Size(182, 23)
        txtReverbFinish.TabIndex = 15
        ' 
        ' cmbReverbShippingPolicy
        ' 
        cmbReverbShippingPolicy.FormattingEnabled = True
        cmbReverbShippingPolicy.Items.AddRange(New Object() {"5c89d4ef-7652-4f89-b766-bb257e746099: Band and Orchestra - Saxophones"})
        cmbReverbShippingPolicy.Location = New Point(171, 221)
        cmbReverbShippingPolicy.Name = "cmbReverbShippingPolicy"
        cmbReverbShippingPolicy.Size = New Size(671, 23)
        cmbReverbShippingPolicy.TabIndex = 14
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.Location = New Point(24, 224)
        Label32.Name = "Label32"
        Label32.Size = New Size(128, 15)
        Label32.TabIndex = 13
        Label32.Text = "Reverb Shipping Policy"
        ' 
        ' txtReverbTitle
        ' 
        txtReverbTitle.Location = New Point(137, 167)
        txtReverbTitle.Name = "txtReverbTitle"
        txtReverbTitle.Size = New Size(705, 23)
        txtReverbTitle.TabIndex = 12
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Location = New Point(24, 170)
        Label29.Name = "Label29"
        Label29.Size = New Size(68, 15)
        Label29.TabIndex = 11
        Label29.Text = "Reverb Title"
        ' 
        ' txtReverbPrice
        ' 
        txtReverbPrice.Location = New Point(719, 82)
        txtReverbPrice.Name = "txtReverbPrice"
        txtReverbPrice.Size = New Size(123, 23)
        txtReverbPrice.TabIndex = 10
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Location = New Point(641, 85)
        Label28.Name = "Label28"
        Label28.Size = New Size(72, 15)
        Label28.TabIndex = 9
        Label28.Text = "Reverb Price"
        ' 
        ' txtReverbModel
        ' 
        txtReverbModel.Location = New Point(465, 82)
        txtReverbModel.Name = "txtReverbModel"
        txtReverbModel.Size = New Size(143, 23)
        txtReverbModel.TabIndex = 8
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Location = New Point(360, 85)
        Label27.Name = "Label27"
        Label27.Size = New Size(80, 15)
        Label27.TabIndex = 7
        Label27.Text = "Reverb Model"
        ' 
        ' txtReverbMake
        ' 
        txtReverbMake.Location = New Point(137, 82)
        txtReverbMake.Name = "txtReverbMake"
        txtReverbMake.Size = New Size(183, 23)
        txtReverbMake.TabIndex = 6
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Location = New Point(24, 85)
        Label26.Name = "Label26"
        Label26.Size = New Size(75, 15)
        Label26.TabIndex = 5
        Label26.Text = "Reverb Make"
        ' 
        ' chkReverbEnabled
        ' 
        chkReverbEnabled.AutoSize = True
        chkReverbEnabled.Checked = True
        chkReverbEnabled.CheckState = CheckState.Checked
        chkReverbEnabled.Location = New Point(641, 22)
        chkReverbEnabled.Name = "chkReverbEnabled"
        chkReverbEnabled.Size = New Size(104, 19)
        chkReverbEnabled.TabIndex = 4
        chkReverbEnabled.Text = "ReverbEnabled"
        chkReverbEnabled.UseVisualStyleBackColor = True
        ' 
        ' cmbReverbCondition
        ' 
        cmbReverbCondition.FormattingEnabled = True
        cmbReverbCondition.Items.AddRange(New Object() {"New", "Mint", "Excellent", "Non Functioning"})
        cmbReverbCondition.Location = New Point(465, 18)
        cmbReverbCondition.Name = "cmbReverbCondition"
        cmbReverbCondition.Size = New Size(143, 23)
        cmbReverbCondition.TabIndex = 3
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Location = New Point(360, 21)
        Label25.Name = "Label25"
        Label25.Size = New Size(99, 15)
        Label25.TabIndex = 2
        Label25.Text = "Reverb Condition"
        ' 
        ' cmbReverbCategory
        ' 
        cmbReverbCategory.FormattingEnabled = True
        cmbReverbCategory.Location = New Point(137, 18)
        cmbReverbCategory.Name = "cmbReverbCategory"
        cmbReverbCategory.Size = New Size(183, 23)
        cmbReverbCategory.TabIndex = 1
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Location = New Point(24, 21)
        Label24.Name = "Label24"
        Label24.Size = New Size(94, 15)
        Label24.TabIndex = 0
        Label24.Text = "Reverb Category"
        ' 
        ' TabPage5
        ' 
        TabPage5.Controls.Add(btnSaveTemplate)
        TabPage5.Controls.Add(txtTemplateName)
        TabPage5.Controls.Add(btnSelect24Photos)
        TabPage5.Controls.Add(Button1)
        TabPage5.Location = New Point(4, 24)
        TabPage5.Name = "TabPage5"
        TabPage5.Size = New Size(1042, 566)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Photos"
        TabPage5.UseVisualStyleBackColor = True
        ' 
        ' btnSaveTemplate
        ' 
        btnSaveTemplate.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnSaveTemplate.Location = New Point(769, 34)
        btnSaveTemplate.Name = "btnSaveTemplate"
        btnSaveTemplate.Size = New Size(202, 23)
        btnSaveTemplate.TabIndex = 10
        btnSaveTemplate.Text = "Save As Template"
        btnSaveTemplate.UseVisualStyleBackColor = True
        ' 
        ' txtTemplateName
        ' 
        txtTemplateName.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        txtTemplateName.Location = New Point(643, 35)
        txtTemplateName.Name = "txtTemplateName"
        txtTemplateName.Size = New Size(120, 23)
        txtTemplateName.TabIndex = 9
        ' 
        ' btnSelect24Photos
        ' 
        btnSelect24Photos.Location = New Point(24, 34)
        btnSelect24Photos.Name = "btnSelect24Photos"
        btnSelect24Photos.Size = New Size(201, 23)
        btnSelect24Photos.TabIndex = 1
        btnSelect24Photos.Text = "Select Photos"
        btnSelect24Photos.UseVisualStyleBackColor = True
        ' 
        ' Button1
        ' 
        Button1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button1.Location = New Point(344, 35)
        Button1.Name = "Button1"
        Button1.Size = New Size(202, 23)
        Button1.TabIndex = 3
        Button1.Text = "Create Only Files, No Photos"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth32Bit
        ImageList1.ImageSize = New Size(200, 200)
        ImageList1.TransparentColor = Color.Transparent
        ' 
        ' BackgroundWorker1
        ' 
        BackgroundWorker1.WorkerReportsProgress = True
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        OpenFileDialog1.Multiselect = True
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1050, 594)
        Controls.Add(TabControl1)
        Name = "Form1"
        Text = "Form1"
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        TabPage5.ResumeLayout(False)
        TabPage5.PerformLayout()
        ResumeLayout(False)
    End Sub
End Class
