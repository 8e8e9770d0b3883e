Partial Class frmDesign
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないで下さい。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesign))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.wbMain = New System.Windows.Forms.WebBrowser()
        Me.tcSettings = New System.Windows.Forms.TabControl()
        Me.tabAll = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ccHeadUnder = New DynamicHP.ColorControl()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.gbHeadImage = New System.Windows.Forms.GroupBox()
        Me.icHeader = New DynamicHP.ImageControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtCopyRight = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nmcAllFont = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAllFont = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ccAllFont = New DynamicHP.ColorControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ccNextFont = New DynamicHP.ColorControl()
        Me.ccActFont = New DynamicHP.ColorControl()
        Me.gbHeadMenu = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAny = New System.Windows.Forms.Label()
        Me.ccAccount = New DynamicHP.ColorControl()
        Me.ccMenuFont = New DynamicHP.ColorControl()
        Me.ccMenuBack = New DynamicHP.ColorControl()
        Me.tabLines = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.icEnsenNext = New DynamicHP.ImageControl()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ccEnsenBack = New DynamicHP.ColorControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nmcEnsenFont = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ccEnsenFont = New DynamicHP.ColorControl()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.icEnsenTitleSub = New DynamicHP.ImageControl()
        Me.icEnsenTitle = New DynamicHP.ImageControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabCond = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.icSearchNext = New DynamicHP.ImageControl()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ccSearchBack = New DynamicHP.ColorControl()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.icSearchTitleSub = New DynamicHP.ImageControl()
        Me.icSearchTitle = New DynamicHP.ImageControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tabList = New System.Windows.Forms.TabPage()
        Me.GroupBox73 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.chkMapList = New System.Windows.Forms.CheckBox()
        Me.GroupBox67 = New System.Windows.Forms.GroupBox()
        Me.icOneFavorite3 = New DynamicHP.ImageControl()
        Me.icOneFavorite2 = New DynamicHP.ImageControl()
        Me.icOneFavorite1 = New DynamicHP.ImageControl()
        Me.GroupBox66 = New System.Windows.Forms.GroupBox()
        Me.icMembers = New DynamicHP.ImageControl()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.icDummy = New DynamicHP.ImageControl()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ccListBorder = New DynamicHP.ColorControl()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ccHoverBack = New DynamicHP.ColorControl()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ccIconBack = New DynamicHP.ColorControl()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ccSelectBack = New DynamicHP.ColorControl()
        Me.ccItemBack = New DynamicHP.ColorControl()
        Me.ccSortBack = New DynamicHP.ColorControl()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.icCollectShow3 = New DynamicHP.ImageControl()
        Me.icCollectShow2 = New DynamicHP.ImageControl()
        Me.icCollectShow1 = New DynamicHP.ImageControl()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.icFavorite3 = New DynamicHP.ImageControl()
        Me.icFavorite2 = New DynamicHP.ImageControl()
        Me.icFavorite1 = New DynamicHP.ImageControl()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.icCollectSelect2 = New DynamicHP.ImageControl()
        Me.icCollectSelect1 = New DynamicHP.ImageControl()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.icEstState2 = New DynamicHP.ImageControl()
        Me.icEstState1 = New DynamicHP.ImageControl()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.icDetLink3 = New DynamicHP.ImageControl()
        Me.icDetLink2 = New DynamicHP.ImageControl()
        Me.icDetLink1 = New DynamicHP.ImageControl()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.icCondSave3 = New DynamicHP.ImageControl()
        Me.icCondSave2 = New DynamicHP.ImageControl()
        Me.icCondSave1 = New DynamicHP.ImageControl()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.icListSearchLink2 = New DynamicHP.ImageControl()
        Me.icListSearchLink1 = New DynamicHP.ImageControl()
        Me.tabTheme = New System.Windows.Forms.TabPage()
        Me.GroupBox69 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.icThemeTitle = New DynamicHP.ImageControl()
        Me.GroupBox68 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.nmcThemeFont = New System.Windows.Forms.NumericUpDown()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ccThemeBorder = New DynamicHP.ColorControl()
        Me.ccThemeFont = New DynamicHP.ColorControl()
        Me.ccThemeBack = New DynamicHP.ColorControl()
        Me.tabLeftConsole = New System.Windows.Forms.TabPage()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.ccSimpleBorder = New DynamicHP.ColorControl()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.icSimple3 = New DynamicHP.ImageControl()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.icSimple2 = New DynamicHP.ImageControl()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.icSimple1 = New DynamicHP.ImageControl()
        Me.tabDetail = New System.Windows.Forms.TabPage()
        Me.GroupBox75 = New System.Windows.Forms.GroupBox()
        Me.chkBonusShow = New System.Windows.Forms.CheckBox()
        Me.rdbLoan1 = New System.Windows.Forms.RadioButton()
        Me.rdbLoan2 = New System.Windows.Forms.RadioButton()
        Me.rdbLoan3 = New System.Windows.Forms.RadioButton()
        Me.rdbLoan5 = New System.Windows.Forms.RadioButton()
        Me.rdbLoan4 = New System.Windows.Forms.RadioButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtBonus = New System.Windows.Forms.TextBox()
        Me.txtDeposit = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.nmcRate = New System.Windows.Forms.NumericUpDown()
        Me.nmcPeriod = New System.Windows.Forms.NumericUpDown()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox74 = New System.Windows.Forms.GroupBox()
        Me.chkLoan5 = New System.Windows.Forms.CheckBox()
        Me.chkLoan4 = New System.Windows.Forms.CheckBox()
        Me.chkLoan3 = New System.Windows.Forms.CheckBox()
        Me.chkLoan2 = New System.Windows.Forms.CheckBox()
        Me.chkLoan1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox76 = New System.Windows.Forms.GroupBox()
        Me.txtInterests = New System.Windows.Forms.TextBox()
        Me.GroupBox72 = New System.Windows.Forms.GroupBox()
        Me.chkInquiry = New System.Windows.Forms.CheckBox()
        Me.GroupBox70 = New System.Windows.Forms.GroupBox()
        Me.chkUpdateDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.icInqSendButton2 = New DynamicHP.ImageControl()
        Me.icInqSendButton1 = New DynamicHP.ImageControl()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.icInqSendHead = New DynamicHP.ImageControl()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ccInquiryBack = New DynamicHP.ColorControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ccInquiryBorder = New DynamicHP.ColorControl()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.icInquiryButton2 = New DynamicHP.ImageControl()
        Me.icInquiryButton1 = New DynamicHP.ImageControl()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.icInquiryHead = New DynamicHP.ImageControl()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ccMapBorder = New DynamicHP.ColorControl()
        Me.chkMap = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ccUnderBorder = New DynamicHP.ColorControl()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ccUnderBack = New DynamicHP.ColorControl()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.icGood = New DynamicHP.ImageControl()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ccGoodBorder = New DynamicHP.ColorControl()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ccEmphasisFont = New DynamicHP.ColorControl()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ccEmphasisBack = New DynamicHP.ColorControl()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ccEmphasisBorder = New DynamicHP.ColorControl()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ccUpperBorder = New DynamicHP.ColorControl()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ccUpperHeadBack = New DynamicHP.ColorControl()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ccUpperItemBack = New DynamicHP.ColorControl()
        Me.tabDetGroup = New System.Windows.Forms.TabPage()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ccDetSingleBack = New DynamicHP.ColorControl()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ccDetCollectBack = New DynamicHP.ColorControl()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.icDetFavoriteButton2 = New DynamicHP.ImageControl()
        Me.icDetFavoriteButton1 = New DynamicHP.ImageControl()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.icDetInquiryButton2 = New DynamicHP.ImageControl()
        Me.icDetInquiryButton1 = New DynamicHP.ImageControl()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.icDetCollectFavorite2 = New DynamicHP.ImageControl()
        Me.icDetCollectFavorite1 = New DynamicHP.ImageControl()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.icDetCollectInquiry2 = New DynamicHP.ImageControl()
        Me.icDetCollectInquiry1 = New DynamicHP.ImageControl()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.icDetCollectSelect2 = New DynamicHP.ImageControl()
        Me.icDetCollectSelect1 = New DynamicHP.ImageControl()
        Me.tabListItems = New System.Windows.Forms.TabPage()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.cmbUnderText = New System.Windows.Forms.ComboBox()
        Me.chkSyncHead = New System.Windows.Forms.CheckBox()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.grdListItem = New System.Windows.Forms.DataGridView()
        Me.ItemColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn5 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn6 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ItemColumn7 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.grdListHead = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblListWidth = New System.Windows.Forms.Label()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.rdbItemSyubetu1 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetu2 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetu3 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetu5 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetu4 = New System.Windows.Forms.RadioButton()
        Me.tabDetailItems = New System.Windows.Forms.TabPage()
        Me.GroupBox71 = New System.Windows.Forms.GroupBox()
        Me.cmbTitle03 = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtTitle03 = New System.Windows.Forms.TextBox()
        Me.GroupBox65 = New System.Windows.Forms.GroupBox()
        Me.grdDetailBottom = New System.Windows.Forms.DataGridView()
        Me.DetailBottomName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailBottomItem1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailBottomName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailBottomItem2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.chkSyncHead2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.grdDetailItem = New System.Windows.Forms.DataGridView()
        Me.DetailItemCol1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailItemCol2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailItemCol3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailItemCol4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DetailItemCol5 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.grdDetailHead = New System.Windows.Forms.DataGridView()
        Me.DetailHeadCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailHeadCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailHeadCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailHeadCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailHeadCol5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblListWidthDet = New System.Windows.Forms.Label()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.rdbItemSyubetuDet1 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDet2 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDet3 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDet5 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDet4 = New System.Windows.Forms.RadioButton()
        Me.tabOther = New System.Windows.Forms.TabPage()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.icImgAnime = New DynamicHP.ImageControl()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.icSearchAnime = New DynamicHP.ImageControl()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.icFavicon = New DynamicHP.ImageControl()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.ccPriceFont = New DynamicHP.ColorControl()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.icRecommend = New DynamicHP.ImageControl()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.ccOtherBorder = New DynamicHP.ColorControl()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.icNearShow = New DynamicHP.ImageControl()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.icRankTitle = New DynamicHP.ImageControl()
        Me.tabCustom = New System.Windows.Forms.TabPage()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtCustomFooter = New System.Windows.Forms.TextBox()
        Me.tabSMF = New System.Windows.Forms.TabPage()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.icSmfHead = New DynamicHP.ImageControlS()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tabListItemsSMF = New System.Windows.Forms.TabPage()
        Me.chkSyncHead3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.grdListItemSMF = New System.Windows.Forms.DataGridView()
        Me.smfListName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smfListItem1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.smfListName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smfListItem2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.smfListName3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smfListItem3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.smfListName4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smfListItem4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.rdbItemSyubetuS1 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuS2 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuS3 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuS5 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuS4 = New System.Windows.Forms.RadioButton()
        Me.tabDetailItemsSMF = New System.Windows.Forms.TabPage()
        Me.chkSyncHead4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox63 = New System.Windows.Forms.GroupBox()
        Me.grdDetailItemSMF = New System.Windows.Forms.DataGridView()
        Me.smfDetailName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.smfDetailItem = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox64 = New System.Windows.Forms.GroupBox()
        Me.rdbItemSyubetuDetS1 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDetS2 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDetS3 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDetS5 = New System.Windows.Forms.RadioButton()
        Me.rdbItemSyubetuDetS4 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.picOrientation = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblSaveEnd = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label61 = New System.Windows.Forms.Label()
        Me.nmcMkLimit = New System.Windows.Forms.NumericUpDown()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tcSettings.SuspendLayout()
        Me.tabAll.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbHeadImage.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nmcAllFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.gbHeadMenu.SuspendLayout()
        Me.tabLines.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nmcEnsenFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.tabCond.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabList.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.GroupBox67.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tabTheme.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox68.SuspendLayout()
        CType(Me.nmcThemeFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLeftConsole.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.GroupBox75.SuspendLayout()
        CType(Me.nmcRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox74.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.tabDetGroup.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.tabListItems.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        CType(Me.grdListItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox55.SuspendLayout()
        CType(Me.grdListHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox54.SuspendLayout()
        Me.tabDetailItems.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        CType(Me.grdDetailBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox59.SuspendLayout()
        CType(Me.grdDetailItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox60.SuspendLayout()
        CType(Me.grdDetailHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox57.SuspendLayout()
        Me.tabOther.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.tabCustom.SuspendLayout()
        Me.tabSMF.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.tabListItemsSMF.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        CType(Me.grdListItemSMF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox62.SuspendLayout()
        Me.tabDetailItemsSMF.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        CType(Me.grdDetailItemSMF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox64.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picOrientation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcMkLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.wbMain)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tcSettings)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(792, 566)
        Me.SplitContainer1.SplitterDistance = 268
        Me.SplitContainer1.TabIndex = 1
        '
        'wbMain
        '
        Me.wbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbMain.Location = New System.Drawing.Point(0, 0)
        Me.wbMain.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbMain.Name = "wbMain"
        Me.wbMain.Size = New System.Drawing.Size(790, 266)
        Me.wbMain.TabIndex = 1
        '
        'tcSettings
        '
        Me.tcSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSettings.Controls.Add(Me.tabAll)
        Me.tcSettings.Controls.Add(Me.tabLines)
        Me.tcSettings.Controls.Add(Me.tabCond)
        Me.tcSettings.Controls.Add(Me.tabList)
        Me.tcSettings.Controls.Add(Me.tabTheme)
        Me.tcSettings.Controls.Add(Me.tabLeftConsole)
        Me.tcSettings.Controls.Add(Me.tabDetail)
        Me.tcSettings.Controls.Add(Me.tabDetGroup)
        Me.tcSettings.Controls.Add(Me.tabListItems)
        Me.tcSettings.Controls.Add(Me.tabDetailItems)
        Me.tcSettings.Controls.Add(Me.tabOther)
        Me.tcSettings.Controls.Add(Me.tabCustom)
        Me.tcSettings.Controls.Add(Me.tabSMF)
        Me.tcSettings.Controls.Add(Me.tabListItemsSMF)
        Me.tcSettings.Controls.Add(Me.tabDetailItemsSMF)
        Me.tcSettings.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tcSettings.Location = New System.Drawing.Point(0, 39)
        Me.tcSettings.Multiline = True
        Me.tcSettings.Name = "tcSettings"
        Me.tcSettings.SelectedIndex = 0
        Me.tcSettings.Size = New System.Drawing.Size(792, 254)
        Me.tcSettings.TabIndex = 1
        '
        'tabAll
        '
        Me.tabAll.AutoScroll = True
        Me.tabAll.Controls.Add(Me.GroupBox3)
        Me.tabAll.Controls.Add(Me.gbHeadImage)
        Me.tabAll.Controls.Add(Me.GroupBox4)
        Me.tabAll.Controls.Add(Me.GroupBox2)
        Me.tabAll.Controls.Add(Me.GroupBox1)
        Me.tabAll.Controls.Add(Me.gbHeadMenu)
        Me.tabAll.Location = New System.Drawing.Point(4, 42)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.Size = New System.Drawing.Size(784, 208)
        Me.tabAll.TabIndex = 0
        Me.tabAll.Text = "全般"
        Me.tabAll.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.ccHeadUnder)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 324)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(527, 46)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ヘッダ下線"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "下線色"
        '
        'ccHeadUnder
        '
        Me.ccHeadUnder.BackColor = System.Drawing.Color.Transparent
        Me.ccHeadUnder.ColorDialog = Me.ColorDialog
        Me.ccHeadUnder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccHeadUnder.Location = New System.Drawing.Point(56, 18)
        Me.ccHeadUnder.Name = "ccHeadUnder"
        Me.ccHeadUnder.Size = New System.Drawing.Size(75, 19)
        Me.ccHeadUnder.TabIndex = 0
        '
        'ColorDialog
        '
        Me.ColorDialog.FullOpen = True
        '
        'gbHeadImage
        '
        Me.gbHeadImage.Controls.Add(Me.icHeader)
        Me.gbHeadImage.Controls.Add(Me.Label3)
        Me.gbHeadImage.Location = New System.Drawing.Point(7, 164)
        Me.gbHeadImage.Name = "gbHeadImage"
        Me.gbHeadImage.Size = New System.Drawing.Size(527, 154)
        Me.gbHeadImage.TabIndex = 6
        Me.gbHeadImage.TabStop = False
        Me.gbHeadImage.Text = "ヘッダ画像"
        '
        'icHeader
        '
        Me.icHeader.AnimeGif = Nothing
        Me.icHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icHeader.Filter = "画像ファイル(*.png)|*.png"
        Me.icHeader.ImageName = "logo_low_n.png"
        Me.icHeader.Location = New System.Drawing.Point(13, 24)
        Me.icHeader.Name = "icHeader"
        Me.icHeader.Size = New System.Drawing.Size(500, 100)
        Me.icHeader.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(11, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "※横幅500ピクセル以内を推奨します"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCopyRight)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 376)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(527, 46)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "CopyRight"
        '
        'txtCopyRight
        '
        Me.txtCopyRight.Location = New System.Drawing.Point(10, 18)
        Me.txtCopyRight.Name = "txtCopyRight"
        Me.txtCopyRight.Size = New System.Drawing.Size(503, 20)
        Me.txtCopyRight.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.txtCopyRight, resources.GetString("txtCopyRight.ToolTip"))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.nmcAllFont)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtAllFont)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ccAllFont)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(527, 46)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "全体フォント"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(486, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "px"
        '
        'nmcAllFont
        '
        Me.nmcAllFont.Location = New System.Drawing.Point(450, 18)
        Me.nmcAllFont.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nmcAllFont.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nmcAllFont.Name = "nmcAllFont"
        Me.nmcAllFont.Size = New System.Drawing.Size(36, 20)
        Me.nmcAllFont.TabIndex = 8
        Me.nmcAllFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nmcAllFont.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(138, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "フォント"
        '
        'txtAllFont
        '
        Me.txtAllFont.Location = New System.Drawing.Point(184, 18)
        Me.txtAllFont.Name = "txtAllFont"
        Me.txtAllFont.Size = New System.Drawing.Size(261, 20)
        Me.txtAllFont.TabIndex = 6
        Me.txtAllFont.Text = """ＭＳ Ｐゴシック"",Osaka,""ヒラギノ角ゴ Pro W3"""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "文字色"
        '
        'ccAllFont
        '
        Me.ccAllFont.BackColor = System.Drawing.Color.Transparent
        Me.ccAllFont.ColorDialog = Me.ColorDialog
        Me.ccAllFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccAllFont.Location = New System.Drawing.Point(56, 18)
        Me.ccAllFont.Name = "ccAllFont"
        Me.ccAllFont.Size = New System.Drawing.Size(75, 19)
        Me.ccAllFont.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ccNextFont)
        Me.GroupBox1.Controls.Add(Me.ccActFont)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 46)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "更新日・次回更新予定"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(138, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "次回更新予定"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "更新日"
        '
        'ccNextFont
        '
        Me.ccNextFont.BackColor = System.Drawing.Color.Transparent
        Me.ccNextFont.ColorDialog = Me.ColorDialog
        Me.ccNextFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccNextFont.Location = New System.Drawing.Point(225, 18)
        Me.ccNextFont.Name = "ccNextFont"
        Me.ccNextFont.Size = New System.Drawing.Size(75, 19)
        Me.ccNextFont.TabIndex = 1
        '
        'ccActFont
        '
        Me.ccActFont.BackColor = System.Drawing.Color.Transparent
        Me.ccActFont.ColorDialog = Me.ColorDialog
        Me.ccActFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccActFont.Location = New System.Drawing.Point(56, 18)
        Me.ccActFont.Name = "ccActFont"
        Me.ccActFont.Size = New System.Drawing.Size(75, 19)
        Me.ccActFont.TabIndex = 0
        '
        'gbHeadMenu
        '
        Me.gbHeadMenu.Controls.Add(Me.Label2)
        Me.gbHeadMenu.Controls.Add(Me.Label1)
        Me.gbHeadMenu.Controls.Add(Me.lblAny)
        Me.gbHeadMenu.Controls.Add(Me.ccAccount)
        Me.gbHeadMenu.Controls.Add(Me.ccMenuFont)
        Me.gbHeadMenu.Controls.Add(Me.ccMenuBack)
        Me.gbHeadMenu.Location = New System.Drawing.Point(7, 8)
        Me.gbHeadMenu.Name = "gbHeadMenu"
        Me.gbHeadMenu.Size = New System.Drawing.Size(527, 46)
        Me.gbHeadMenu.TabIndex = 1
        Me.gbHeadMenu.TabStop = False
        Me.gbHeadMenu.Text = "ヘッダメニュー"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(271, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "アカウント名色"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(138, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "文字色"
        '
        'lblAny
        '
        Me.lblAny.AutoSize = True
        Me.lblAny.Location = New System.Drawing.Point(8, 22)
        Me.lblAny.Name = "lblAny"
        Me.lblAny.Size = New System.Drawing.Size(46, 13)
        Me.lblAny.TabIndex = 3
        Me.lblAny.Text = "背景色"
        '
        'ccAccount
        '
        Me.ccAccount.BackColor = System.Drawing.Color.Transparent
        Me.ccAccount.ColorDialog = Me.ColorDialog
        Me.ccAccount.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccAccount.Location = New System.Drawing.Point(354, 18)
        Me.ccAccount.Name = "ccAccount"
        Me.ccAccount.Size = New System.Drawing.Size(75, 19)
        Me.ccAccount.TabIndex = 2
        '
        'ccMenuFont
        '
        Me.ccMenuFont.BackColor = System.Drawing.Color.Transparent
        Me.ccMenuFont.ColorDialog = Me.ColorDialog
        Me.ccMenuFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccMenuFont.Location = New System.Drawing.Point(186, 18)
        Me.ccMenuFont.Name = "ccMenuFont"
        Me.ccMenuFont.Size = New System.Drawing.Size(75, 19)
        Me.ccMenuFont.TabIndex = 1
        '
        'ccMenuBack
        '
        Me.ccMenuBack.BackColor = System.Drawing.Color.Transparent
        Me.ccMenuBack.ColorDialog = Me.ColorDialog
        Me.ccMenuBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccMenuBack.Location = New System.Drawing.Point(56, 18)
        Me.ccMenuBack.Name = "ccMenuBack"
        Me.ccMenuBack.Size = New System.Drawing.Size(75, 19)
        Me.ccMenuBack.TabIndex = 0
        '
        'tabLines
        '
        Me.tabLines.AutoScroll = True
        Me.tabLines.Controls.Add(Me.GroupBox7)
        Me.tabLines.Controls.Add(Me.GroupBox6)
        Me.tabLines.Controls.Add(Me.GroupBox5)
        Me.tabLines.Location = New System.Drawing.Point(4, 42)
        Me.tabLines.Name = "tabLines"
        Me.tabLines.Size = New System.Drawing.Size(784, 208)
        Me.tabLines.TabIndex = 1
        Me.tabLines.Text = "沿線・駅(地域・地区)選択"
        Me.tabLines.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.icEnsenNext)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 173)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(723, 67)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ページ遷移ボタン"
        '
        'icEnsenNext
        '
        Me.icEnsenNext.AnimeGif = Nothing
        Me.icEnsenNext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icEnsenNext.Filter = "画像ファイル(*.png)|*.png"
        Me.icEnsenNext.ImageName = "move_cond.png"
        Me.icEnsenNext.Location = New System.Drawing.Point(13, 19)
        Me.icEnsenNext.Name = "icEnsenNext"
        Me.icEnsenNext.Size = New System.Drawing.Size(697, 38)
        Me.icEnsenNext.TabIndex = 15
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.ccEnsenBack)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.nmcEnsenFont)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.ccEnsenFont)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(723, 46)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "沿線(地域)名"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "背景色"
        '
        'ccEnsenBack
        '
        Me.ccEnsenBack.BackColor = System.Drawing.Color.Transparent
        Me.ccEnsenBack.ColorDialog = Me.ColorDialog
        Me.ccEnsenBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccEnsenBack.Location = New System.Drawing.Point(56, 18)
        Me.ccEnsenBack.Name = "ccEnsenBack"
        Me.ccEnsenBack.Size = New System.Drawing.Size(75, 19)
        Me.ccEnsenBack.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(378, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "px"
        '
        'nmcEnsenFont
        '
        Me.nmcEnsenFont.Location = New System.Drawing.Point(342, 18)
        Me.nmcEnsenFont.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nmcEnsenFont.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nmcEnsenFont.Name = "nmcEnsenFont"
        Me.nmcEnsenFont.Size = New System.Drawing.Size(36, 20)
        Me.nmcEnsenFont.TabIndex = 8
        Me.nmcEnsenFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nmcEnsenFont.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(268, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "フォントサイズ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(138, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "文字色"
        '
        'ccEnsenFont
        '
        Me.ccEnsenFont.BackColor = System.Drawing.Color.Transparent
        Me.ccEnsenFont.ColorDialog = Me.ColorDialog
        Me.ccEnsenFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccEnsenFont.Location = New System.Drawing.Point(186, 18)
        Me.ccEnsenFont.Name = "ccEnsenFont"
        Me.ccEnsenFont.Size = New System.Drawing.Size(75, 19)
        Me.ccEnsenFont.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.icEnsenTitleSub)
        Me.GroupBox5.Controls.Add(Me.icEnsenTitle)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(723, 107)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "見出し画像"
        '
        'icEnsenTitleSub
        '
        Me.icEnsenTitleSub.AnimeGif = Nothing
        Me.icEnsenTitleSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icEnsenTitleSub.Filter = "画像ファイル(*.png)|*.png"
        Me.icEnsenTitleSub.ImageName = "line_back.png"
        Me.icEnsenTitleSub.Location = New System.Drawing.Point(13, 72)
        Me.icEnsenTitleSub.Name = "icEnsenTitleSub"
        Me.icEnsenTitleSub.Size = New System.Drawing.Size(28, 28)
        Me.icEnsenTitleSub.TabIndex = 15
        '
        'icEnsenTitle
        '
        Me.icEnsenTitle.AnimeGif = Nothing
        Me.icEnsenTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icEnsenTitle.Filter = "画像ファイル(*.png)|*.png"
        Me.icEnsenTitle.ImageName = "line_title.png"
        Me.icEnsenTitle.Location = New System.Drawing.Point(13, 19)
        Me.icEnsenTitle.Name = "icEnsenTitle"
        Me.icEnsenTitle.Size = New System.Drawing.Size(697, 28)
        Me.icEnsenTitle.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(41, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(453, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "見出し補助画像(見出し画像が横幅695ピクセル未満の場合に不足分を補う画像です)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(11, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(280, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "※縦幅26ピクセル横幅695ピクセル以内を推奨します"
        '
        'tabCond
        '
        Me.tabCond.AutoScroll = True
        Me.tabCond.Controls.Add(Me.GroupBox9)
        Me.tabCond.Controls.Add(Me.GroupBox10)
        Me.tabCond.Controls.Add(Me.GroupBox8)
        Me.tabCond.Location = New System.Drawing.Point(4, 42)
        Me.tabCond.Name = "tabCond"
        Me.tabCond.Size = New System.Drawing.Size(784, 208)
        Me.tabCond.TabIndex = 2
        Me.tabCond.Text = "検索条件選択"
        Me.tabCond.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.icSearchNext)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 173)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(723, 67)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "ページ遷移ボタン"
        '
        'icSearchNext
        '
        Me.icSearchNext.AnimeGif = Nothing
        Me.icSearchNext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icSearchNext.Filter = "画像ファイル(*.png)|*.png"
        Me.icSearchNext.ImageName = "move_list.png"
        Me.icSearchNext.Location = New System.Drawing.Point(13, 19)
        Me.icSearchNext.Name = "icSearchNext"
        Me.icSearchNext.Size = New System.Drawing.Size(697, 38)
        Me.icSearchNext.TabIndex = 14
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.ccSearchBack)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(723, 46)
        Me.GroupBox10.TabIndex = 7
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "検索条件項目名"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "背景色"
        '
        'ccSearchBack
        '
        Me.ccSearchBack.BackColor = System.Drawing.Color.Transparent
        Me.ccSearchBack.ColorDialog = Me.ColorDialog
        Me.ccSearchBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccSearchBack.Location = New System.Drawing.Point(56, 18)
        Me.ccSearchBack.Name = "ccSearchBack"
        Me.ccSearchBack.Size = New System.Drawing.Size(75, 19)
        Me.ccSearchBack.TabIndex = 10
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.icSearchTitleSub)
        Me.GroupBox8.Controls.Add(Me.icSearchTitle)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(723, 107)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "見出し画像"
        '
        'icSearchTitleSub
        '
        Me.icSearchTitleSub.AnimeGif = Nothing
        Me.icSearchTitleSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icSearchTitleSub.Filter = "画像ファイル(*.png)|*.png"
        Me.icSearchTitleSub.ImageName = "line_back.png"
        Me.icSearchTitleSub.Location = New System.Drawing.Point(13, 72)
        Me.icSearchTitleSub.Name = "icSearchTitleSub"
        Me.icSearchTitleSub.Size = New System.Drawing.Size(28, 28)
        Me.icSearchTitleSub.TabIndex = 14
        '
        'icSearchTitle
        '
        Me.icSearchTitle.AnimeGif = Nothing
        Me.icSearchTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icSearchTitle.Filter = "画像ファイル(*.png)|*.png"
        Me.icSearchTitle.ImageName = "sb_title.png"
        Me.icSearchTitle.Location = New System.Drawing.Point(13, 19)
        Me.icSearchTitle.Name = "icSearchTitle"
        Me.icSearchTitle.Size = New System.Drawing.Size(697, 28)
        Me.icSearchTitle.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(41, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(453, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "見出し補助画像(見出し画像が横幅695ピクセル未満の場合に不足分を補う画像です)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(11, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(280, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "※縦幅26ピクセル横幅695ピクセル以内を推奨します"
        '
        'tabList
        '
        Me.tabList.AutoScroll = True
        Me.tabList.Controls.Add(Me.GroupBox73)
        Me.tabList.Controls.Add(Me.GroupBox67)
        Me.tabList.Controls.Add(Me.GroupBox66)
        Me.tabList.Controls.Add(Me.GroupBox28)
        Me.tabList.Controls.Add(Me.GroupBox19)
        Me.tabList.Controls.Add(Me.GroupBox18)
        Me.InitializeListToDetailTabs()
        Me.InitializeDetailToItemTabs()
        Me.InitializeItemToSmfTabs()
        Me.InitializeBottomPanels()
    End Sub

End Class
