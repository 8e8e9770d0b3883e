<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''------------------------------------------------------------------------
    ''   定数
    ''------------------------------------------------------------------------
    Private gPath As String = System.Windows.Forms.Application.StartupPath
    ''' <summary>
    ''' Paths are built by plain concatenation onto gPath, so in frmMain_Activated the flag path is
    ''' gPath &amp; gHomeDir &amp; "\fullupload", and the only backslash comes from that literal.
    ''' </summary>
    Private Const gHomeDir As String = "dyn"
    Private Const gDataDir As String = "data"
    Private Const gOrigDir As String = "orig"
    Private Const gWorkDir As String = "work"
    Private Const gRelDir As String = "release"
    Private Const pcDir As String = "p"
    Private Const smfDir As String = "s"
    Private Const secDir As String = "secure"
    Private Const imgDir As String = "images"
    Private Const gAreasDir As String = "areas"
    Private Const iPadDir As String = "t"

    Private Const BackCount As Integer = 1

    ''' <summary>
    ''' Starts as Nothing, unlike cEnc below, which is created as soon as the form object is built.
    ''' </summary>
    Private cLog As clsLog = Nothing
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object exists before
    ''' InitializeComponent creates any control.
    ''' </summary>
    Private cEnc As New dream_tools.cTEA

    ''' <summary>
    ''' InitializeComponent assigns the WithEvents fields, and each assignment attaches the matching
    ''' Handles methods, so handlers fire only for controls created here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the components container is left alone and only the base form
        ' is disposed.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnDesign = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnServer = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dtpUpdate = New System.Windows.Forms.DateTimePicker()
        Me.dtpNext = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnURL = New System.Windows.Forms.Button()
        Me.rdbFull = New System.Windows.Forms.RadioButton()
        Me.rdbData = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbLocal = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Me.btnSettings.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSettings.Location = New System.Drawing.Point(105, 294)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(75, 23)
        Me.btnSettings.TabIndex = 1
        Me.btnSettings.Text = "各種設定"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnDesign
        '
        Me.btnDesign.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDesign.Location = New System.Drawing.Point(25, 294)
        Me.btnDesign.Name = "btnDesign"
        Me.btnDesign.Size = New System.Drawing.Size(75, 23)
        Me.btnDesign.TabIndex = 0
        Me.btnDesign.Text = "デザイン"
        Me.btnDesign.UseVisualStyleBackColor = True
        '
        'btnUpload
        '
        Me.btnUpload.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUpload.Image = CType(resources.GetObject("btnUpload.Image"), System.Drawing.Image)
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpload.Location = New System.Drawing.Point(26, 12)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(236, 83)
        Me.btnUpload.TabIndex = 6
        Me.btnUpload.Text = "        アップロード"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'btnServer
        '
        Me.btnServer.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnServer.Location = New System.Drawing.Point(186, 294)
        Me.btnServer.Name = "btnServer"
        Me.btnServer.Size = New System.Drawing.Size(75, 23)
        Me.btnServer.TabIndex = 2
        Me.btnServer.Text = "サーバ設定"
        Me.btnServer.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(25, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(236, 36)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dtpUpdate
        '
        Me.dtpUpdate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpUpdate.Location = New System.Drawing.Point(61, 212)
        Me.dtpUpdate.Name = "dtpUpdate"
        Me.dtpUpdate.Size = New System.Drawing.Size(200, 20)
        Me.dtpUpdate.TabIndex = 4
        '
        'dtpNext
        '
        Me.dtpNext.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpNext.Location = New System.Drawing.Point(61, 258)
        Me.dtpNext.Name = "dtpNext"
        Me.dtpNext.Size = New System.Drawing.Size(200, 20)
        Me.dtpNext.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "更新日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 243)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "次回更新予定日"
        '
        'btnURL
        '
        Me.btnURL.Location = New System.Drawing.Point(186, 323)
        Me.btnURL.Name = "btnURL"
        Me.btnURL.Size = New System.Drawing.Size(75, 23)
        Me.btnURL.TabIndex = 3
        Me.btnURL.Text = "URL確認"
        Me.btnURL.UseVisualStyleBackColor = True
        '
        'rdbFull
        '
        Me.rdbFull.AutoSize = True
        Me.rdbFull.Location = New System.Drawing.Point(16, 40)
        Me.rdbFull.Name = "rdbFull"
        Me.rdbFull.Size = New System.Drawing.Size(78, 16)
        Me.rdbFull.TabIndex = 12
        Me.rdbFull.TabStop = True
        Me.rdbFull.Text = "全ての情報"
        Me.rdbFull.UseVisualStyleBackColor = True
        '
        'rdbData
        '
        Me.rdbData.AutoSize = True
        Me.rdbData.Location = New System.Drawing.Point(16, 18)
        Me.rdbData.Name = "rdbData"
        Me.rdbData.Size = New System.Drawing.Size(132, 16)
        Me.rdbData.TabIndex = 11
        Me.rdbData.TabStop = True
        Me.rdbData.Text = "物件データ＋画像のみ"
        Me.rdbData.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbLocal)
        Me.GroupBox1.Controls.Add(Me.rdbData)
        Me.GroupBox1.Controls.Add(Me.rdbFull)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 93)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "アップロード形式"
        '
        'rdbLocal
        '
        Me.rdbLocal.AutoSize = True
        Me.rdbLocal.Location = New System.Drawing.Point(16, 62)
        Me.rdbLocal.Name = "rdbLocal"
        Me.rdbLocal.Size = New System.Drawing.Size(113, 16)
        Me.rdbLocal.TabIndex = 13
        Me.rdbLocal.TabStop = True
        Me.rdbLocal.Text = "ローカルに出力する"
        Me.rdbLocal.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 400)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnURL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpNext)
        Me.Controls.Add(Me.dtpUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnServer)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.btnDesign)
        Me.Controls.Add(Me.btnSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アップロード"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses bind to them; reassigning a field moves its
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents btnDesign As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnServer As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dtpUpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNext As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnURL As System.Windows.Forms.Button
    Friend WithEvents rdbFull As System.Windows.Forms.RadioButton
    Friend WithEvents rdbData As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbLocal As System.Windows.Forms.RadioButton

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


        ' Activated fires each time the form regains focus, such as after another screen closes,
        ' so the full-upload flag file is checked again every time rather than once at load.
        If System.IO.File.Exists(gPath & gHomeDir & "\fullupload") = True Then

            Me.rdbData.Enabled = False
            ' Only whether the file exists matters; its contents are never read. Data-only is
            ' disabled and full is forced so the partial mode cannot be picked while the flag
            ' exists.
            Me.rdbFull.Checked = True

        Else

            ' Re-enabling leaves the current selection alone, so a mode forced to full stays
            ' checked until the user changes it.
            Me.rdbData.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Load does nothing, and no radio button is checked in InitializeComponent, so no upload mode
    ''' is preselected unless Activated forces full mode when the flag file exists.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' A Const declared without a modifier at class level is Private, like the path constants at
    ''' the top.
    ''' </summary>
    Const ghtdocs As String = "htdocs"

End Class
