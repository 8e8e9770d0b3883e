<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchComment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchComment))
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.txtSetComment = New System.Windows.Forms.TextBox()
        Me.txtSetName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAccept.Location = New System.Drawing.Point(493, 221)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(87, 25)
        Me.btnAccept.TabIndex = 2
        Me.btnAccept.Text = "適用"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'txtSetComment
        '
        Me.txtSetComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSetComment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSetComment.Location = New System.Drawing.Point(12, 40)
        Me.txtSetComment.Multiline = True
        Me.txtSetComment.Name = "txtSetComment"
        Me.txtSetComment.Size = New System.Drawing.Size(568, 175)
        Me.txtSetComment.TabIndex = 1
        '
        'txtSetName
        '
        Me.txtSetName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSetName.Location = New System.Drawing.Point(12, 14)
        Me.txtSetName.MaxLength = 50
        Me.txtSetName.Name = "txtSetName"
        Me.txtSetName.Size = New System.Drawing.Size(205, 20)
        Me.txtSetName.TabIndex = 0
        '
        'frmSearchComment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 258)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.txtSetComment)
        Me.Controls.Add(Me.txtSetName)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchComment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "検索条件表示情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents txtSetComment As System.Windows.Forms.TextBox
    Friend WithEvents txtSetName As System.Windows.Forms.TextBox
End Class
