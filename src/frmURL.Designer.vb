<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmURL
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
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
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.lblPcDetail = New System.Windows.Forms.Label()
        Me.txtPcDetail = New System.Windows.Forms.TextBox()
        Me.lblSmfDetail = New System.Windows.Forms.Label()
        Me.txtSmfDetail = New System.Windows.Forms.TextBox()
        Me.lblSmfTop = New System.Windows.Forms.Label()
        Me.txtSmfTop = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDomain
        '
        Me.lblDomain.AutoSize = True
        Me.lblDomain.Location = New System.Drawing.Point(12, 18)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Text = "ドメイン"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(230, 15)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.ReadOnly = True
        Me.txtDomain.Size = New System.Drawing.Size(400, 20)
        Me.txtDomain.TabIndex = 0
        '
        'lblPcDetail
        '
        Me.lblPcDetail.AutoSize = True
        Me.lblPcDetail.Location = New System.Drawing.Point(12, 48)
        Me.lblPcDetail.Name = "lblPcDetail"
        Me.lblPcDetail.Text = "物件詳細ページ（PC）"
        '
        'txtPcDetail
        '
        Me.txtPcDetail.Location = New System.Drawing.Point(230, 45)
        Me.txtPcDetail.Name = "txtPcDetail"
        Me.txtPcDetail.ReadOnly = True
        Me.txtPcDetail.Size = New System.Drawing.Size(400, 20)
        Me.txtPcDetail.TabIndex = 1
        '
        'lblSmfDetail
        '
        Me.lblSmfDetail.AutoSize = True
        Me.lblSmfDetail.Location = New System.Drawing.Point(12, 78)
        Me.lblSmfDetail.Name = "lblSmfDetail"
        Me.lblSmfDetail.Text = "物件詳細ページ（スマートフォン）"
        '
        'txtSmfDetail
        '
        Me.txtSmfDetail.Location = New System.Drawing.Point(230, 75)
        Me.txtSmfDetail.Name = "txtSmfDetail"
        Me.txtSmfDetail.ReadOnly = True
        Me.txtSmfDetail.Size = New System.Drawing.Size(400, 20)
        Me.txtSmfDetail.TabIndex = 2
        '
        'lblSmfTop
        '
        Me.lblSmfTop.AutoSize = True
        Me.lblSmfTop.Location = New System.Drawing.Point(12, 108)
        Me.lblSmfTop.Name = "lblSmfTop"
        Me.lblSmfTop.Text = "トップページ（スマートフォン）"
        '
        'txtSmfTop
        '
        Me.txtSmfTop.Location = New System.Drawing.Point(230, 105)
        Me.txtSmfTop.Name = "txtSmfTop"
        Me.txtSmfTop.ReadOnly = True
        Me.txtSmfTop.Size = New System.Drawing.Size(400, 20)
        Me.txtSmfTop.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(543, 140)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(87, 25)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmURL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 177)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.lblPcDetail)
        Me.Controls.Add(Me.txtPcDetail)
        Me.Controls.Add(Me.lblSmfDetail)
        Me.Controls.Add(Me.txtSmfDetail)
        Me.Controls.Add(Me.lblSmfTop)
        Me.Controls.Add(Me.txtSmfTop)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmURL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "URL確認"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblPcDetail As System.Windows.Forms.Label
    Friend WithEvents txtPcDetail As System.Windows.Forms.TextBox
    Friend WithEvents lblSmfDetail As System.Windows.Forms.Label
    Friend WithEvents txtSmfDetail As System.Windows.Forms.TextBox
    Friend WithEvents lblSmfTop As System.Windows.Forms.Label
    Friend WithEvents txtSmfTop As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
