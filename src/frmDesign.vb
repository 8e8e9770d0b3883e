' Declares the state of a design-settings form: its controls, its fixed folder names, its
' DataTable names and the helper objects its logic works with, and it runs no code of its own.
' Every control field is Friend WithEvents, so Handles clauses can bind to that control's events,
' and assigning a new control to the field moves those bindings to the new instance. Colors and
' images are held by ColorControl and ImageControl fields. Text, sizes, flags and grid layouts are
' held by TextBox, NumericUpDown, CheckBox, RadioButton and DataGridView fields. Every reference
' field starts as Nothing except cEnc, which is created with each form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend rather than Private means any code in the same assembly can reach this control
    ''' through a form reference, and the same holds for every WithEvents control field below.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The WebBrowser control wraps the Internet Explorer ActiveX control and navigates
    ''' asynchronously, so its Document is complete only once DocumentCompleted fires, and it must
    ''' be used from the UI thread.
    ''' </summary>
    Friend WithEvents wbMain As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TabPage is shown only after it has been added to tcSettings.TabPages, and the order in
    ''' that collection, not the order of these fields, sets the order of the tabs on screen.
    ''' </summary>
    Friend WithEvents tcSettings As System.Windows.Forms.TabControl
    Friend WithEvents tabAll As System.Windows.Forms.TabPage
    Friend WithEvents tabLines As System.Windows.Forms.TabPage
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents tabCond As System.Windows.Forms.TabPage
    Friend WithEvents tabList As System.Windows.Forms.TabPage
    Friend WithEvents tabDetail As System.Windows.Forms.TabPage
    Friend WithEvents tabDetGroup As System.Windows.Forms.TabPage
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
    Friend WithEvents gbHeadMenu As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAny As System.Windows.Forms.Label
    ''' <summary>
    ''' ColorControl and ImageControl are custom control types, and each setting has its own field,
    ''' so a color or image setting is reached through the field named for it, such as ccAccount.
    ''' </summary>
    Friend WithEvents ccAccount As ColorControl
    Friend WithEvents ccMenuFont As ColorControl
    Friend WithEvents ccMenuBack As ColorControl
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCopyRight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ccAllFont As ColorControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ccNextFont As ColorControl
    Friend WithEvents ccActFont As ColorControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum; setting it in code
    ''' outside that range throws ArgumentOutOfRangeException, while a value typed by the user is
    ''' clamped into the range.
    ''' </summary>
    Friend WithEvents nmcAllFont As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAllFont As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ccEnsenBack As ColorControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Decimal rules apply here; a font built from this value needs a Single size, and the
    ''' Font constructor throws ArgumentException for a size of zero or less.
    ''' </summary>
    Friend WithEvents nmcEnsenFont As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ccEnsenFont As ColorControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ccHeadUnder As ColorControl
    Friend WithEvents gbHeadImage As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ccSearchBack As ColorControl
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents ccListBorder As ColorControl
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ccHoverBack As ColorControl
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ccIconBack As ColorControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ccSelectBack As ColorControl
    Friend WithEvents ccItemBack As ColorControl
    Friend WithEvents ccSortBack As ColorControl
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ccUpperBorder As ColorControl
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ccUpperHeadBack As ColorControl
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ccUpperItemBack As ColorControl
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ccEmphasisFont As ColorControl
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ccEmphasisBack As ColorControl
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ccEmphasisBorder As ColorControl
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ccInquiryBack As ColorControl
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ccInquiryBorder As ColorControl
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Checked is a plain Boolean unless ThreeState is set; with ThreeState, CheckState can also be
    ''' Indeterminate, and Checked then reports True.
    ''' </summary>
    Friend WithEvents chkMap As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ccUnderBorder As ColorControl
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ccUnderBack As ColorControl
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ccGoodBorder As ColorControl
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ccMapBorder As ColorControl
    ''' <summary>
    ''' Numbered image settings such as icCollectShow1 to icCollectShow3 are separate fields, not an
    ''' array, so code cannot loop over them by index and must name each one.
    ''' </summary>
    Friend WithEvents icGood As ImageControl
    Friend WithEvents icHeader As ImageControl
    Friend WithEvents icEnsenNext As ImageControl
    Friend WithEvents icEnsenTitleSub As ImageControl
    Friend WithEvents icEnsenTitle As ImageControl
    Friend WithEvents icSearchNext As ImageControl
    Friend WithEvents icSearchTitleSub As ImageControl
    Friend WithEvents icSearchTitle As ImageControl
    Friend WithEvents icDummy As ImageControl
    Friend WithEvents icCollectShow3 As ImageControl
    Friend WithEvents icCollectShow2 As ImageControl
    Friend WithEvents icCollectShow1 As ImageControl
    Friend WithEvents icFavorite3 As ImageControl
    Friend WithEvents icFavorite2 As ImageControl
    Friend WithEvents icFavorite1 As ImageControl
    Friend WithEvents icCollectSelect2 As ImageControl
    Friend WithEvents icCollectSelect1 As ImageControl
    Friend WithEvents icEstState2 As ImageControl
    Friend WithEvents icEstState1 As ImageControl
    Friend WithEvents icDetLink3 As ImageControl
    Friend WithEvents icDetLink2 As ImageControl
    Friend WithEvents icDetLink1 As ImageControl
    Friend WithEvents icCondSave3 As ImageControl
    Friend WithEvents icCondSave2 As ImageControl
    Friend WithEvents icCondSave1 As ImageControl
    Friend WithEvents icListSearchLink2 As ImageControl
    Friend WithEvents icListSearchLink1 As ImageControl
    Friend WithEvents icInquiryButton2 As ImageControl
    Friend WithEvents icInquiryButton1 As ImageControl
    Friend WithEvents icInquiryHead As ImageControl
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ccDetSingleBack As ColorControl
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ccDetCollectBack As ColorControl
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents icDetFavoriteButton2 As ImageControl
    Friend WithEvents icDetFavoriteButton1 As ImageControl
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents icDetInquiryButton2 As ImageControl
    Friend WithEvents icDetInquiryButton1 As ImageControl
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents icDetCollectFavorite2 As ImageControl
    Friend WithEvents icDetCollectFavorite1 As ImageControl
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents icDetCollectInquiry2 As ImageControl
    Friend WithEvents icDetCollectInquiry1 As ImageControl
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents icDetCollectSelect2 As ImageControl
    Friend WithEvents icDetCollectSelect1 As ImageControl
    ''' <summary>
    ''' tabLeftConsole, tabSMF, tabCustom and tabTheme are further TabPages, and like the first set
    ''' they appear only when added to tcSettings.TabPages.
    ''' </summary>
    Friend WithEvents tabLeftConsole As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents icSimple1 As ImageControl
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents ccSimpleBorder As ColorControl
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents icSimple3 As ImageControl
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents icSimple2 As ImageControl
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents icRecommend As ImageControl
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents ccOtherBorder As ColorControl
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents icNearShow As ImageControl
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents icRankTitle As ImageControl
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents ccPriceFont As ColorControl
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents icFavicon As ImageControl
    Friend WithEvents GroupBox47 As System.Windows.Forms.GroupBox
    Friend WithEvents icImgAnime As ImageControl
    Friend WithEvents GroupBox46 As System.Windows.Forms.GroupBox
    Friend WithEvents icSearchAnime As ImageControl
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when a color is accepted; Color keeps the last
    ''' accepted choice, and CustomColors stays on this one instance between openings.
    ''' </summary>
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox48 As System.Windows.Forms.GroupBox
    Friend WithEvents icInqSendButton2 As ImageControl
    Friend WithEvents icInqSendButton1 As ImageControl
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    Friend WithEvents icInqSendHead As ImageControl
    Friend WithEvents tabSMF As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This field is typed ImageControlS, not ImageControl, so code written for the ImageControl
    ''' fields accepts it only if the two types are related.
    ''' </summary>
    Friend WithEvents icSmfHead As ImageControlS
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents tabCustom As System.Windows.Forms.TabPage
    Friend WithEvents txtCustomFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblSaveEnd As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True; Interval
    ''' is in milliseconds and must be greater than zero.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' With AutoCheck on, RadioButtons clear one another only when they share the same parent
    ''' container, so the S1 to S5 buttons act as one group only if they are placed together.
    ''' </summary>
    Friend WithEvents rdbItemSyubetuDetS1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbItemSyubetuDetS2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbItemSyubetuDetS3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbItemSyubetuDetS5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbItemSyubetuDetS4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A combo column cell whose value is not among its Items or DataSource values raises the
    ''' grid's DataError event when the cell is formatted or committed.
    ''' </summary>
    Friend WithEvents DetailItemCol1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailItemCol2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailItemCol3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailItemCol4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailItemCol5 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' These text columns accept any string, whereas values in the combo columns above must match
    ''' their lists.
    ''' </summary>
    Friend WithEvents DetailHeadCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailHeadCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailHeadCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailHeadCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailHeadCol5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents picOrientation As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox65 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four Bottom columns below form two name and item pairs, numbered 1 and 2, with each name
    ''' a free-text column and each item a combo column bound by the same list rule as the detail
    ''' item columns.
    ''' </summary>
    Friend WithEvents grdDetailBottom As System.Windows.Forms.DataGridView
    Friend WithEvents DetailBottomName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailBottomItem1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DetailBottomName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailBottomItem2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents GroupBox66 As System.Windows.Forms.GroupBox
    Friend WithEvents icMembers As ImageControl
    Friend WithEvents GroupBox67 As System.Windows.Forms.GroupBox
    Friend WithEvents icOneFavorite3 As ImageControl
    Friend WithEvents icOneFavorite2 As ImageControl
    Friend WithEvents icOneFavorite1 As ImageControl
    Friend WithEvents tabTheme As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox69 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents icThemeTitle As ImageControl
    Friend WithEvents GroupBox68 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Decimal and font-size rules as nmcEnsenFont apply, so a Value of 0 cannot be turned
    ''' into a font.
    ''' </summary>
    Friend WithEvents nmcThemeFont As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ccThemeBorder As ColorControl
    Friend WithEvents ccThemeFont As ColorControl
    Friend WithEvents ccThemeBack As ColorControl
    Friend WithEvents GroupBox70 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUpdateDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox71 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With DropDownStyle set to DropDown, Text can hold a value that is not in Items, and
    ''' SelectedIndex is then -1; only DropDownList forces the choice to come from the list.
    ''' </summary>
    Friend WithEvents cmbTitle03 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtTitle03 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox72 As System.Windows.Forms.GroupBox
    Friend WithEvents chkInquiry As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox73 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents chkMapList As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox75 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBonusShow As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' rdbLoan1 to rdbLoan5 are radio buttons, whereas chkLoan1 to chkLoan5 are check boxes; within
    ''' one container only one rdbLoan can be checked, but any number of chkLoan boxes can.
    ''' </summary>
    Friend WithEvents rdbLoan1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoan2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoan3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoan5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoan4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is always a String, so a bonus or deposit amount must be parsed from it, and parsing
    ''' fails on empty or non-numeric input unless the calling code checks for that first.
    ''' </summary>
    Friend WithEvents txtBonus As System.Windows.Forms.TextBox
    Friend WithEvents txtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' DecimalPlaces controls how many fractional digits are shown and kept; Value stays a Decimal,
    ''' so a rate such as 1.25 has no binary rounding error until it is converted to Double.
    ''' </summary>
    Friend WithEvents nmcRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmcPeriod As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents GroupBox74 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLoan5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoan4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoan3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoan2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoan1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox76 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInterests As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal, and converting it with CInt rounds halves to the even neighbour, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents nmcMkLimit As System.Windows.Forms.NumericUpDown

    'ホーム画像保存先定義
    ''' <summary>
    ''' Each value is a single folder name with no separator in it. Changing one does not move
    ''' anything already stored under the old name.
    ''' </summary>
    Private Const gHomeDir As String = "dyn"
    ''' <summary>
    ''' As Const values these names are fixed at compile time; joining gHomeDir and gWorkDir with
    ''' Path.Combine would give dyn\work on Windows, a relative path that is resolved against the
    ''' current directory.
    ''' </summary>
    Private Const gOriginDir As String = "orig"
    Private Const gWorkDir As String = "work"
    Private Const gRelDir As String = "release"
    Private Const gPartsDir As String = "parts"
    ''' <summary>
    ''' pcDir and smfDir are single-letter folder names; because they are Private they can be used
    ''' only inside frmDesign.
    ''' </summary>
    Private Const pcDir As String = "p"
    Private Const smfDir As String = "s"
    Private Const secDir As String = "secure"
    Private Const imgDir As String = "images"
    Private Const gAreasDir As String = "areas"
    'ログクラス宣言
    Public cLog As clsLog
    ''' <summary>
    ''' The New in this field initializer runs while each form is constructed, so every frmDesign
    ''' instance gets its own cEnc, and because the field is Private only this class can replace it.
    ''' </summary>
    Private cEnc As New dream_tools.cTEA

#Region "Form variables(デザインデータテーブル定義)"
#End Region

#Region "Form variables(デザイン画面の状態)"
    ''' <summary>
    ''' This field is Nothing until a table is assigned, so reading Rows or Columns on it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Private DtSyubetu As DataTable      '種別データテーブル
    '2015.08.28 GridのDropDownComboBoxのデータをSMF見出し名と混ざらないよう修正 --------- START
    Private cDdcList As dgvDropDownCells
    Private cDdcDetail As dgvDropDownCells
    Private cDdcBottom As dgvDropDownSingleCells
    Private cDdcListSMF As dgvDropDownSingleCells
    Private cDdcDetailSMF As dgvDropDownSingleCells

#End Region
    '2015.08.28 GridのDropDownComboBoxのデータをSMF見出し名と混ざらないよう修正 --------- E N D

#Region "Form variables(一覧見出し関連)"
    ''' <summary>
    ''' These constants are DataTable names; a DataSet.Tables lookup by name ignores case unless two
    ''' tables differ only in case, so ListHead and listhead find the same table.
    ''' </summary>
    Private Const ListHead As String = "ListHead"          '一覧テーブル
    ''' <summary>
    ''' ListItem carries the same trailing comment as ListHead, but its value is a distinct name, so
    ''' it addresses a separate table.
    ''' </summary>
    Private Const ListItem As String = "ListItem"          '一覧テーブル
    Private Const ListUnder As String = "ListUnder"         '一覧下部テーブル
#End Region

#Region "Form variables(デザイン状態関連)"
    Private Const DesignState As String = "DesignState"         'デザイン状態テーブル
    ''' <summary>
    ''' An ArrayList stores Object items, so each value read from it must be cast back, and a wrong
    ''' cast fails only at run time; the field is Nothing until a list is created.
    ''' </summary>
    Private arrAlign As ArrayList           'データグリドの行ヘッダー位置
#End Region

#Region "(詳細見出し関連)"
    ''' <summary>
    ''' The detail table names follow the same case-insensitive lookup rule as the list names, and
    ''' all names in one DataSet must be unique, which these values are.
    ''' </summary>
    Private Const DetailHead As String = "DetailHead"      '詳細見出しテーブル
    Private Const DetailItem As String = "DetailItem"      '詳細項目テーブル
    Private Const DetailBottom As String = "DetailBottom"      '詳細下部テーブル
    Private Const TitleAnother As String = "TitleAnother"
#End Region

#Region "(SMF一覧項目関連)"
    ''' <summary>
    ''' ListItemSMF and DetailItemSMF give the SMF item tables names distinct from ListItem and
    ''' DetailItem, so one DataSet can hold both sets without a name clash.
    ''' </summary>
    Private Const ListItemSMF As String = "ListItemSMF"          '一覧テーブル
#End Region

#Region "Form variables(SMF詳細項目関連)"
    Private Const DetailItemSMF As String = "DetailItemSMF"      '詳細項目テーブル
#End Region

End Class
