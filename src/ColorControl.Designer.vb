<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picColor
        '
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picColor.Location = New System.Drawing.Point(0, 0)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(19, 19)
        Me.picColor.TabIndex = 3
        Me.picColor.TabStop = False
        Me.ToolTip.SetToolTip(Me.picColor, "カラーパレットを表示します")
        '
        'txtColor
        '
        Me.txtColor.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtColor.Location = New System.Drawing.Point(20, 0)
        Me.txtColor.MaxLength = 6
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(55, 19)
        Me.txtColor.TabIndex = 2
        Me.txtColor.Text = "CCCCCC"
        '
        'ColorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.picColor)
        Me.Controls.Add(Me.txtColor)
        Me.Name = "ColorControl"
        Me.Size = New System.Drawing.Size(75, 19)
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
