' Declares the per-instance state of the frmDesign form, plus its constructor and disposal. The
' state consists of empty DataSets for list, detail, bottom, title and header-item definitions,
' flags for loading, relayout and combo changes, saved window size and position, and five-slot
' ArrayList arrays. Each field gets its starting value when a new form is constructed. The
' constructor then builds the designer controls, and Dispose releases the designer's component
' container before the base form cleans up.
Imports dreamZip

Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーに必要です。

#Region "メンバー変数"

#Region "システムパス"
    ''' <summary>
    ''' Read once per instance during field initialization, so it holds the folder of the running
    ''' executable at the time the form was created.
    ''' </summary>
    Dim gPath As String = Application.StartupPath

#End Region

#Region "ログファイル"

#End Region

#Region "接続テーブル定義データセットプロパティ"
    ''' <summary>
    ''' Starts with no tables, as do the other DataSets declared here.
    ''' </summary>
    Private DsDesignSet As New DataSet
#End Region

#Region "再レイアウトフラグ"
    ''' <summary>
    ''' Public, so code outside this class can read or set it; it begins False.
    ''' </summary>
    Public ReLoad As Boolean = False
#End Region

#Region "ウィンドウ初期化"
    ''' <summary>
    ''' Begins True for every new form.
    ''' </summary>
    Private SplitOrientation As Boolean = True
    '保存する幅と高さの変数
    Private WindowHeight As Integer = 0
    ''' <summary>
    ''' Width, height and both position values start at zero until code assigns real measurements.
    ''' </summary>
    Private WindowWidth As Integer = 0
    Private WindowPosH As Integer = 0
    Private WindowPosW As Integer = 0
#End Region

#Region "ローディングフラグ"
    ''' <summary>
    ''' Public and set to True at construction, so the form begins in its loading state.
    ''' </summary>
    Public _Loading As Boolean = True
#End Region

#Region "プロパティ：種別"
#End Region

#Region "一覧部"
#Region "プロパティ"

#Region "編集用コンボボックス"

#End Region

#Region "ボトム部コンボボックス"
#End Region

#Region "一覧部スーパーファンクションヘッダ項目制御変数"
#End Region

#Region "明細部スーパーファンクションヘッダ項目制御変数"
#End Region

#Region "一覧ヘッダ定義データセット"
    ''' <summary>一覧ヘッダ定義データセット</summary>
    ''' <remarks></remarks>
    Private DsListHead As New DataSet
#End Region

#Region "一覧項目定義データセット"
    ''' <summary>一覧項目定義データセット</summary>
    ''' <remarks></remarks>
    Private DsListItem As New DataSet
#End Region

#Region "デザイン状態記憶データセット"
    ''' <summary>デザイン状態記憶データセット</summary>
    ''' <remarks></remarks>
    Private DsDesignState As New DataSet
#End Region

#Region "配列"

#Region "一覧項目"
    ''' <summary>一覧項目配列</summary>
    ''' <remarks></remarks>
    Private arrItem(4) As ArrayList
#End Region

#End Region

#End Region

#End Region

#Region "明細部"

#Region "プロパティ"

#Region "明細ヘッダ定義データセット"
    ''' <summary>明細ヘッダ定義データセット</summary>
    ''' <remarks></remarks>
    Private DsDetailHead As New DataSet
#End Region

#Region "明細項目定義データセット"
    ''' <summary>明細項目定義データセット</summary>
    ''' <remarks></remarks>
    Private DsDetailItem As New DataSet
#End Region

#Region "明細ボトム定義データセット"
    ''' <summary>明細ボトム定義データセット</summary>
    ''' <remarks></remarks>
    Private DsDetailBottom As New DataSet
#End Region

#Region "別産定義データセット"
    ''' <summary>別産タイトル定義データセット</summary>
    ''' <remarks></remarks>
    Private DsTitleAnother As New DataSet
#End Region

#Region "コンボメニュー変更抑止"
    ''' <summary>
    ''' A class-level Dim is Private, and this flag starts False.
    ''' </summary>
    Dim Changing As Boolean = False ' プロパティ用フラグ
#End Region

#Region "配列"

#Region "明細項目"
    ''' <summary>明細項目配列</summary>
    ''' <remarks></remarks>
    Private arrDetItem(4) As ArrayList
#End Region

#Region "明細項目コンボボックス用"
    ''' <summary>編集用項目配列</summary>
    ''' <remarks></remarks>
    Private arrDetItemCmb(4) As ArrayList
#End Region

#End Region

#End Region

#End Region

#Region "一覧部スーパーファンクションヘッダ"

#Region "プロパティ"

#Region "一覧項目定義データセット"
    ''' <summary>一覧項目定義データセット</summary>
    ''' <remarks></remarks>
    Private DsListItemSMF As New DataSet
#End Region

#Region "配列"

#Region "一覧項目"
    ''' <summary>一覧項目配列</summary>
    ''' <remarks></remarks>
    Private arrListItemSMF(4) As ArrayList
#End Region

#End Region

#End Region

#End Region

#Region "明細部スーパーファンクションヘッダ"

#Region "プロパティ"

#Region "一覧項目定義データセット"
    ''' <summary>一覧項目定義データセット</summary>
    ''' <remarks></remarks>
    Private DsDetailItemSMF As New DataSet
#End Region

#Region "配列"

#Region "一覧項目"
    ''' <summary>一覧項目配列</summary>
    ''' <remarks></remarks>
    Private arrDetItemSMF(4) As ArrayList
#End Region


#End Region

#End Region

#End Region

#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer's controls, so it must run before any of them are
    ''' used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose(True) and when the
            ' designer created a components container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
