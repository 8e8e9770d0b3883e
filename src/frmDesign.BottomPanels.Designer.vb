Partial Class frmDesign
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeBottomPanels()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesign))
        '
        'rdbItemSyubetuDetS4
        '
        Me.rdbItemSyubetuDetS4.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuDetS4.TabIndex = 4
        Me.rdbItemSyubetuDetS4.TabStop = True
        Me.rdbItemSyubetuDetS4.Text = "建物全部"
        Me.rdbItemSyubetuDetS4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(-1, 0)
        Me.Panel1.MinimumSize = New System.Drawing.Size(500, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 38)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.btnReturn)
        Me.Panel3.Controls.Add(Me.btnReset)
        Me.Panel3.Location = New System.Drawing.Point(568, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(222, 37)
        Me.Panel3.TabIndex = 20
        '
        'btnReturn
        '
        Me.btnReturn.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReturn.Location = New System.Drawing.Point(3, 3)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(113, 29)
        Me.btnReturn.TabIndex = 3
        Me.btnReturn.Text = "保存時まで戻す"
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReset.Location = New System.Drawing.Point(144, 3)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 29)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "初期化"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnReload)
        Me.Panel2.Controls.Add(Me.picOrientation)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Location = New System.Drawing.Point(2, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(257, 37)
        Me.Panel2.TabIndex = 19
        '
        'btnReload
        '
        Me.btnReload.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReload.Location = New System.Drawing.Point(30, 3)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(136, 29)
        Me.btnReload.TabIndex = 0
        Me.btnReload.Text = "プレビュー更新"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'picOrientation
        '
        Me.picOrientation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOrientation.Image = My.Resources.Resources.GoDwrHS
        Me.picOrientation.Location = New System.Drawing.Point(5, 11)
        Me.picOrientation.Name = "picOrientation"
        Me.picOrientation.Size = New System.Drawing.Size(16, 16)
        Me.picOrientation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOrientation.TabIndex = 18
        Me.picOrientation.TabStop = False
        Me.ToolTip.SetToolTip(Me.picOrientation, "ウィンドウの分割境界線が、垂直方向または水平方向であるかを切替えます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在は水平方向です")
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(172, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 29)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblSaveEnd
        '
        Me.lblSaveEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSaveEnd.AutoSize = True
        Me.lblSaveEnd.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblSaveEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSaveEnd.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSaveEnd.ForeColor = System.Drawing.Color.LightCyan
        Me.lblSaveEnd.Location = New System.Drawing.Point(337, 273)
        Me.lblSaveEnd.Name = "lblSaveEnd"
        Me.lblSaveEnd.Size = New System.Drawing.Size(106, 21)
        Me.lblSaveEnd.TabIndex = 4
        Me.lblSaveEnd.Text = "保存しました"
        Me.lblSaveEnd.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(186, 22)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(128, 13)
        Me.Label61.TabIndex = 9
        Me.Label61.Text = "クラスター化する物件数"
        '
        'nmcMkLimit
        '
        Me.nmcMkLimit.Location = New System.Drawing.Point(316, 18)
        Me.nmcMkLimit.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nmcMkLimit.Name = "nmcMkLimit"
        Me.nmcMkLimit.Size = New System.Drawing.Size(36, 20)
        Me.nmcMkLimit.TabIndex = 8
        '
        'frmDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblSaveEnd)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(808, 604)
        Me.Name = "frmDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "デザイン設定"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tcSettings.ResumeLayout(False)
        Me.tabAll.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbHeadImage.ResumeLayout(False)
        Me.gbHeadImage.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nmcAllFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbHeadMenu.ResumeLayout(False)
        Me.gbHeadMenu.PerformLayout()
        Me.tabLines.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nmcEnsenFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabCond.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabList.ResumeLayout(False)
        Me.GroupBox73.ResumeLayout(False)
        Me.GroupBox73.PerformLayout()
        Me.GroupBox67.ResumeLayout(False)
        Me.GroupBox66.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.tabTheme.ResumeLayout(False)
        Me.GroupBox69.ResumeLayout(False)
        Me.GroupBox69.PerformLayout()
        Me.GroupBox68.ResumeLayout(False)
        Me.GroupBox68.PerformLayout()
        CType(Me.nmcThemeFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLeftConsole.ResumeLayout(False)
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.GroupBox75.ResumeLayout(False)
        Me.GroupBox75.PerformLayout()
        CType(Me.nmcRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox74.ResumeLayout(False)
        Me.GroupBox74.PerformLayout()
        Me.GroupBox76.ResumeLayout(False)
        Me.GroupBox76.PerformLayout()
        Me.GroupBox72.ResumeLayout(False)
        Me.GroupBox72.PerformLayout()
        Me.GroupBox70.ResumeLayout(False)
        Me.GroupBox70.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.tabDetGroup.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.tabListItems.ResumeLayout(False)
        Me.tabListItems.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox56.ResumeLayout(False)
        CType(Me.grdListItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        CType(Me.grdListHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.tabDetailItems.ResumeLayout(False)
        Me.tabDetailItems.PerformLayout()
        Me.GroupBox71.ResumeLayout(False)
        Me.GroupBox71.PerformLayout()
        Me.GroupBox65.ResumeLayout(False)
        CType(Me.grdDetailBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox59.ResumeLayout(False)
        CType(Me.grdDetailItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox60.PerformLayout()
        CType(Me.grdDetailHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.tabOther.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.tabCustom.ResumeLayout(False)
        Me.tabCustom.PerformLayout()
        Me.tabSMF.ResumeLayout(False)
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.tabListItemsSMF.ResumeLayout(False)
        Me.tabListItemsSMF.PerformLayout()
        Me.GroupBox61.ResumeLayout(False)
        CType(Me.grdListItemSMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.tabDetailItemsSMF.ResumeLayout(False)
        Me.tabDetailItemsSMF.PerformLayout()
        Me.GroupBox63.ResumeLayout(False)
        CType(Me.grdDetailItemSMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox64.ResumeLayout(False)
        Me.GroupBox64.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picOrientation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcMkLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
