<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.tcSettings = New System.Windows.Forms.TabControl()
        Me.tpMail = New System.Windows.Forms.TabPage()
        Me.tpAccount = New System.Windows.Forms.TabPage()
        Me.tpLinks = New System.Windows.Forms.TabPage()
        Me.tpOther = New System.Windows.Forms.TabPage()
        Me.lblSearchSet = New System.Windows.Forms.Label()
        Me.lstSearchSet = New System.Windows.Forms.ListBox()
        Me.btnSearchEdit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tcSettings.SuspendLayout()
        Me.tpOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcSettings
        '
        Me.tcSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSettings.Controls.Add(Me.tpMail)
        Me.tcSettings.Controls.Add(Me.tpAccount)
        Me.tcSettings.Controls.Add(Me.tpLinks)
        Me.tcSettings.Controls.Add(Me.tpOther)
        Me.tcSettings.Location = New System.Drawing.Point(0, 0)
        Me.tcSettings.Name = "tcSettings"
        Me.tcSettings.SelectedIndex = 0
        Me.tcSettings.Size = New System.Drawing.Size(644, 530)
        Me.tcSettings.TabIndex = 0
        '
        'tpMail
        '
        Me.tpMail.AutoScroll = True
        Me.tpMail.Name = "tpMail"
        Me.tpMail.TabIndex = 0
        Me.tpMail.Text = "メール設定"
        Me.tpMail.UseVisualStyleBackColor = True
        '
        'tpAccount
        '
        Me.tpAccount.AutoScroll = True
        Me.tpAccount.Name = "tpAccount"
        Me.tpAccount.TabIndex = 1
        Me.tpAccount.Text = "会員設定"
        Me.tpAccount.UseVisualStyleBackColor = True
        '
        'tpLinks
        '
        Me.tpLinks.AutoScroll = True
        Me.tpLinks.Name = "tpLinks"
        Me.tpLinks.TabIndex = 2
        Me.tpLinks.Text = "リンク設定"
        Me.tpLinks.UseVisualStyleBackColor = True
        '
        'tpOther
        '
        Me.tpOther.AutoScroll = True
        Me.tpOther.Controls.Add(Me.lblSearchSet)
        Me.tpOther.Controls.Add(Me.lstSearchSet)
        Me.tpOther.Controls.Add(Me.btnSearchEdit)
        Me.tpOther.Name = "tpOther"
        Me.tpOther.TabIndex = 3
        Me.tpOther.Text = "駅・検索条件"
        Me.tpOther.UseVisualStyleBackColor = True
        '
        'lblSearchSet
        '
        Me.lblSearchSet.AutoSize = True
        Me.lblSearchSet.Location = New System.Drawing.Point(12, 50)
        Me.lblSearchSet.Name = "lblSearchSet"
        Me.lblSearchSet.Text = "検索条件セット（ダブルクリックで名称・説明を変更）"
        '
        'lstSearchSet
        '
        Me.lstSearchSet.Location = New System.Drawing.Point(12, 72)
        Me.lstSearchSet.Name = "lstSearchSet"
        Me.lstSearchSet.Size = New System.Drawing.Size(400, 300)
        Me.lstSearchSet.TabIndex = 10
        '
        'btnSearchEdit
        '
        Me.btnSearchEdit.Location = New System.Drawing.Point(420, 72)
        Me.btnSearchEdit.Name = "btnSearchEdit"
        Me.btnSearchEdit.Size = New System.Drawing.Size(120, 25)
        Me.btnSearchEdit.TabIndex = 11
        Me.btnSearchEdit.Text = "名称・説明の変更"
        Me.btnSearchEdit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(452, 540)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 25)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(545, 540)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(87, 25)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 577)
        Me.Controls.Add(Me.tcSettings)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "各種設定"
        Me.tcSettings.ResumeLayout(False)
        Me.tpOther.ResumeLayout(False)
        Me.tpOther.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcSettings As System.Windows.Forms.TabControl
    Friend WithEvents tpMail As System.Windows.Forms.TabPage
    Friend WithEvents tpAccount As System.Windows.Forms.TabPage
    Friend WithEvents tpLinks As System.Windows.Forms.TabPage
    Friend WithEvents tpOther As System.Windows.Forms.TabPage
    Friend WithEvents lblSearchSet As System.Windows.Forms.Label
    Friend WithEvents lstSearchSet As System.Windows.Forms.ListBox
    Friend WithEvents btnSearchEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
