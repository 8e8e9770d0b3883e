Partial Class frmDesign
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeDetailToItemTabs()
        '
        'icInqSendButton2
        '
        Me.icInqSendButton2.Location = New System.Drawing.Point(13, 74)
        Me.icInqSendButton2.Name = "icInqSendButton2"
        Me.icInqSendButton2.Size = New System.Drawing.Size(697, 48)
        Me.icInqSendButton2.TabIndex = 11
        '
        'icInqSendButton1
        '
        Me.icInqSendButton1.AnimeGif = Nothing
        Me.icInqSendButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icInqSendButton1.Filter = "画像ファイル(*.png)|*.png"
        Me.icInqSendButton1.ImageName = "inqiry_send.png"
        Me.icInqSendButton1.Location = New System.Drawing.Point(13, 19)
        Me.icInqSendButton1.Name = "icInqSendButton1"
        Me.icInqSendButton1.Size = New System.Drawing.Size(697, 48)
        Me.icInqSendButton1.TabIndex = 10
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.icInqSendHead)
        Me.GroupBox49.Location = New System.Drawing.Point(7, 966)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(724, 77)
        Me.GroupBox49.TabIndex = 13
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "お問合せ確認ヘッダ画像"
        '
        'icInqSendHead
        '
        Me.icInqSendHead.AnimeGif = Nothing
        Me.icInqSendHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icInqSendHead.Filter = "画像ファイル(*.png)|*.png"
        Me.icInqSendHead.ImageName = "inquiry_chk_title.png"
        Me.icInqSendHead.Location = New System.Drawing.Point(13, 19)
        Me.icInqSendHead.Name = "icInqSendHead"
        Me.icInqSendHead.Size = New System.Drawing.Size(697, 48)
        Me.icInqSendHead.TabIndex = 9
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label34)
        Me.GroupBox27.Controls.Add(Me.ccInquiryBack)
        Me.GroupBox27.Controls.Add(Me.Label35)
        Me.GroupBox27.Controls.Add(Me.ccInquiryBorder)
        Me.GroupBox27.Location = New System.Drawing.Point(7, 914)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(724, 46)
        Me.GroupBox27.TabIndex = 12
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "お問合せ項目"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 13)
        Me.Label34.TabIndex = 11
        Me.Label34.Text = "項目名背景色"
        '
        'ccInquiryBack
        '
        Me.ccInquiryBack.BackColor = System.Drawing.Color.Transparent
        Me.ccInquiryBack.ColorDialog = Me.ColorDialog
        Me.ccInquiryBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccInquiryBack.Location = New System.Drawing.Point(95, 18)
        Me.ccInquiryBack.Name = "ccInquiryBack"
        Me.ccInquiryBack.Size = New System.Drawing.Size(75, 19)
        Me.ccInquiryBack.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(177, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "枠線色"
        '
        'ccInquiryBorder
        '
        Me.ccInquiryBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccInquiryBorder.ColorDialog = Me.ColorDialog
        Me.ccInquiryBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccInquiryBorder.Location = New System.Drawing.Point(225, 18)
        Me.ccInquiryBorder.Name = "ccInquiryBorder"
        Me.ccInquiryBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccInquiryBorder.TabIndex = 4
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.icInquiryButton2)
        Me.GroupBox26.Controls.Add(Me.icInquiryButton1)
        Me.GroupBox26.Location = New System.Drawing.Point(7, 775)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(724, 132)
        Me.GroupBox26.TabIndex = 11
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "お問合せボタン"
        '
        'icInquiryButton2
        '
        Me.icInquiryButton2.AnimeGif = Nothing
        Me.icInquiryButton2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icInquiryButton2.Filter = "画像ファイル(*.png)|*.png"
        Me.icInquiryButton2.ImageName = "inqiry_next_on.png"
        Me.icInquiryButton2.Location = New System.Drawing.Point(13, 74)
        Me.icInquiryButton2.Name = "icInquiryButton2"
        Me.icInquiryButton2.Size = New System.Drawing.Size(697, 48)
        Me.icInquiryButton2.TabIndex = 11
        '
        'icInquiryButton1
        '
        Me.icInquiryButton1.AnimeGif = Nothing
        Me.icInquiryButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icInquiryButton1.Filter = "画像ファイル(*.png)|*.png"
        Me.icInquiryButton1.ImageName = "inqiry_next.png"
        Me.icInquiryButton1.Location = New System.Drawing.Point(13, 19)
        Me.icInquiryButton1.Name = "icInquiryButton1"
        Me.icInquiryButton1.Size = New System.Drawing.Size(697, 48)
        Me.icInquiryButton1.TabIndex = 10
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.icInquiryHead)
        Me.GroupBox25.Location = New System.Drawing.Point(7, 692)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(724, 77)
        Me.GroupBox25.TabIndex = 10
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "お問合せヘッダ画像"
        '
        'icInquiryHead
        '
        Me.icInquiryHead.AnimeGif = Nothing
        Me.icInquiryHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icInquiryHead.Filter = "画像ファイル(*.png)|*.png"
        Me.icInquiryHead.ImageName = "inquiry_title.png"
        Me.icInquiryHead.Location = New System.Drawing.Point(13, 19)
        Me.icInquiryHead.Name = "icInquiryHead"
        Me.icInquiryHead.Size = New System.Drawing.Size(697, 48)
        Me.icInquiryHead.TabIndex = 9
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label32)
        Me.GroupBox24.Controls.Add(Me.ccMapBorder)
        Me.GroupBox24.Controls.Add(Me.chkMap)
        Me.GroupBox24.Location = New System.Drawing.Point(7, 424)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(724, 46)
        Me.GroupBox24.TabIndex = 6
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "地図"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(101, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(46, 13)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "枠線色"
        '
        'ccMapBorder
        '
        Me.ccMapBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccMapBorder.ColorDialog = Me.ColorDialog
        Me.ccMapBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccMapBorder.Location = New System.Drawing.Point(149, 18)
        Me.ccMapBorder.Name = "ccMapBorder"
        Me.ccMapBorder.Size = New System.Drawing.Size(75, 20)
        Me.ccMapBorder.TabIndex = 15
        '
        'chkMap
        '
        Me.chkMap.AutoSize = True
        Me.chkMap.Location = New System.Drawing.Point(10, 21)
        Me.chkMap.Name = "chkMap"
        Me.chkMap.Size = New System.Drawing.Size(87, 17)
        Me.chkMap.TabIndex = 14
        Me.chkMap.Text = "GoogleMap"
        Me.chkMap.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label31)
        Me.GroupBox23.Controls.Add(Me.ccUnderBorder)
        Me.GroupBox23.Controls.Add(Me.Label33)
        Me.GroupBox23.Controls.Add(Me.ccUnderBack)
        Me.GroupBox23.Location = New System.Drawing.Point(7, 219)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(724, 46)
        Me.GroupBox23.TabIndex = 3
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "物件情報下段"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(181, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "枠線色"
        '
        'ccUnderBorder
        '
        Me.ccUnderBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccUnderBorder.ColorDialog = Me.ColorDialog
        Me.ccUnderBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccUnderBorder.Location = New System.Drawing.Point(229, 18)
        Me.ccUnderBorder.Name = "ccUnderBorder"
        Me.ccUnderBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccUnderBorder.TabIndex = 12
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 13)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "項目名背景色"
        '
        'ccUnderBack
        '
        Me.ccUnderBack.BackColor = System.Drawing.Color.Transparent
        Me.ccUnderBack.ColorDialog = Me.ColorDialog
        Me.ccUnderBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccUnderBack.Location = New System.Drawing.Point(95, 18)
        Me.ccUnderBack.Name = "ccUnderBack"
        Me.ccUnderBack.Size = New System.Drawing.Size(75, 19)
        Me.ccUnderBack.TabIndex = 4
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.icGood)
        Me.GroupBox22.Controls.Add(Me.Label30)
        Me.GroupBox22.Controls.Add(Me.ccGoodBorder)
        Me.GroupBox22.Location = New System.Drawing.Point(7, 112)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(724, 101)
        Me.GroupBox22.TabIndex = 2
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "耳寄り情報"
        '
        'icGood
        '
        Me.icGood.AnimeGif = Nothing
        Me.icGood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icGood.Filter = "画像ファイル(*.png)|*.png"
        Me.icGood.ImageName = "comment.png"
        Me.icGood.Location = New System.Drawing.Point(13, 19)
        Me.icGood.Name = "icGood"
        Me.icGood.Size = New System.Drawing.Size(697, 50)
        Me.icGood.TabIndex = 8
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "枠線色"
        '
        'ccGoodBorder
        '
        Me.ccGoodBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccGoodBorder.ColorDialog = Me.ColorDialog
        Me.ccGoodBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccGoodBorder.Location = New System.Drawing.Point(56, 74)
        Me.ccGoodBorder.Name = "ccGoodBorder"
        Me.ccGoodBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccGoodBorder.TabIndex = 6
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label26)
        Me.GroupBox21.Controls.Add(Me.ccEmphasisFont)
        Me.GroupBox21.Controls.Add(Me.Label28)
        Me.GroupBox21.Controls.Add(Me.ccEmphasisBack)
        Me.GroupBox21.Controls.Add(Me.Label29)
        Me.GroupBox21.Controls.Add(Me.ccEmphasisBorder)
        Me.GroupBox21.Location = New System.Drawing.Point(7, 60)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(724, 46)
        Me.GroupBox21.TabIndex = 1
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "強調項目"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(274, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "文字色"
        '
        'ccEmphasisFont
        '
        Me.ccEmphasisFont.BackColor = System.Drawing.Color.Transparent
        Me.ccEmphasisFont.ColorDialog = Me.ColorDialog
        Me.ccEmphasisFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccEmphasisFont.Location = New System.Drawing.Point(322, 18)
        Me.ccEmphasisFont.Name = "ccEmphasisFont"
        Me.ccEmphasisFont.Size = New System.Drawing.Size(75, 19)
        Me.ccEmphasisFont.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "背景色"
        '
        'ccEmphasisBack
        '
        Me.ccEmphasisBack.BackColor = System.Drawing.Color.Transparent
        Me.ccEmphasisBack.ColorDialog = Me.ColorDialog
        Me.ccEmphasisBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccEmphasisBack.Location = New System.Drawing.Point(56, 18)
        Me.ccEmphasisBack.Name = "ccEmphasisBack"
        Me.ccEmphasisBack.Size = New System.Drawing.Size(75, 19)
        Me.ccEmphasisBack.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(141, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "枠線色"
        '
        'ccEmphasisBorder
        '
        Me.ccEmphasisBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccEmphasisBorder.ColorDialog = Me.ColorDialog
        Me.ccEmphasisBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccEmphasisBorder.Location = New System.Drawing.Point(189, 18)
        Me.ccEmphasisBorder.Name = "ccEmphasisBorder"
        Me.ccEmphasisBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccEmphasisBorder.TabIndex = 4
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label25)
        Me.GroupBox20.Controls.Add(Me.ccUpperBorder)
        Me.GroupBox20.Controls.Add(Me.Label24)
        Me.GroupBox20.Controls.Add(Me.ccUpperHeadBack)
        Me.GroupBox20.Controls.Add(Me.Label27)
        Me.GroupBox20.Controls.Add(Me.ccUpperItemBack)
        Me.GroupBox20.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(724, 46)
        Me.GroupBox20.TabIndex = 0
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "物件情報上段"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(336, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 13)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "枠線色"
        '
        'ccUpperBorder
        '
        Me.ccUpperBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccUpperBorder.ColorDialog = Me.ColorDialog
        Me.ccUpperBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccUpperBorder.Location = New System.Drawing.Point(384, 18)
        Me.ccUpperBorder.Name = "ccUpperBorder"
        Me.ccUpperBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccUpperBorder.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "ヘッダ背景色"
        '
        'ccUpperHeadBack
        '
        Me.ccUpperHeadBack.BackColor = System.Drawing.Color.Transparent
        Me.ccUpperHeadBack.ColorDialog = Me.ColorDialog
        Me.ccUpperHeadBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccUpperHeadBack.Location = New System.Drawing.Point(84, 18)
        Me.ccUpperHeadBack.Name = "ccUpperHeadBack"
        Me.ccUpperHeadBack.Size = New System.Drawing.Size(75, 19)
        Me.ccUpperHeadBack.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(167, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "項目名背景色"
        '
        'ccUpperItemBack
        '
        Me.ccUpperItemBack.BackColor = System.Drawing.Color.Transparent
        Me.ccUpperItemBack.ColorDialog = Me.ColorDialog
        Me.ccUpperItemBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccUpperItemBack.Location = New System.Drawing.Point(254, 18)
        Me.ccUpperItemBack.Name = "ccUpperItemBack"
        Me.ccUpperItemBack.Size = New System.Drawing.Size(75, 19)
        Me.ccUpperItemBack.TabIndex = 4
        '
        'tabDetGroup
        '
        Me.tabDetGroup.AutoScroll = True
        Me.tabDetGroup.Controls.Add(Me.GroupBox35)
        Me.tabDetGroup.Controls.Add(Me.GroupBox34)
        Me.tabDetGroup.Controls.Add(Me.GroupBox33)
        Me.tabDetGroup.Controls.Add(Me.GroupBox32)
        Me.tabDetGroup.Controls.Add(Me.GroupBox31)
        Me.tabDetGroup.Controls.Add(Me.GroupBox30)
        Me.tabDetGroup.Controls.Add(Me.GroupBox29)
        Me.tabDetGroup.Location = New System.Drawing.Point(4, 42)
        Me.tabDetGroup.Name = "tabDetGroup"
        Me.tabDetGroup.Size = New System.Drawing.Size(784, 208)
        Me.tabDetGroup.TabIndex = 5
        Me.tabDetGroup.Text = "詳細まとめ表示"
        Me.tabDetGroup.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Label37)
        Me.GroupBox35.Controls.Add(Me.ccDetSingleBack)
        Me.GroupBox35.Location = New System.Drawing.Point(7, 248)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(597, 46)
        Me.GroupBox35.TabIndex = 17
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "物件選択/単体操作"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "背景色"
        '
        'ccDetSingleBack
        '
        Me.ccDetSingleBack.BackColor = System.Drawing.Color.Transparent
        Me.ccDetSingleBack.ColorDialog = Me.ColorDialog
        Me.ccDetSingleBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccDetSingleBack.Location = New System.Drawing.Point(56, 18)
        Me.ccDetSingleBack.Name = "ccDetSingleBack"
        Me.ccDetSingleBack.Size = New System.Drawing.Size(75, 19)
        Me.ccDetSingleBack.TabIndex = 0
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Label36)
        Me.GroupBox34.Controls.Add(Me.ccDetCollectBack)
        Me.GroupBox34.Location = New System.Drawing.Point(7, 102)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(597, 46)
        Me.GroupBox34.TabIndex = 16
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "まとめ操作"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "背景色"
        '
        'ccDetCollectBack
        '
        Me.ccDetCollectBack.BackColor = System.Drawing.Color.Transparent
        Me.ccDetCollectBack.ColorDialog = Me.ColorDialog
        Me.ccDetCollectBack.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccDetCollectBack.Location = New System.Drawing.Point(56, 18)
        Me.ccDetCollectBack.Name = "ccDetCollectBack"
        Me.ccDetCollectBack.Size = New System.Drawing.Size(75, 19)
        Me.ccDetCollectBack.TabIndex = 0
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.icDetFavoriteButton2)
        Me.GroupBox33.Controls.Add(Me.icDetFavoriteButton1)
        Me.GroupBox33.Location = New System.Drawing.Point(190, 154)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(177, 88)
        Me.GroupBox33.TabIndex = 15
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "お気に入り追加ボタン"
        '
        'icDetFavoriteButton2
        '
        Me.icDetFavoriteButton2.AnimeGif = Nothing
        Me.icDetFavoriteButton2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetFavoriteButton2.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetFavoriteButton2.ImageName = "one_favorite_on.png"
        Me.icDetFavoriteButton2.Location = New System.Drawing.Point(13, 51)
        Me.icDetFavoriteButton2.Name = "icDetFavoriteButton2"
        Me.icDetFavoriteButton2.Size = New System.Drawing.Size(150, 26)
        Me.icDetFavoriteButton2.TabIndex = 7
        '
        'icDetFavoriteButton1
        '
        Me.icDetFavoriteButton1.AnimeGif = Nothing
        Me.icDetFavoriteButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetFavoriteButton1.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetFavoriteButton1.ImageName = "one_favorite.png"
        Me.icDetFavoriteButton1.Location = New System.Drawing.Point(13, 19)
        Me.icDetFavoriteButton1.Name = "icDetFavoriteButton1"
        Me.icDetFavoriteButton1.Size = New System.Drawing.Size(150, 26)
        Me.icDetFavoriteButton1.TabIndex = 6
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.icDetInquiryButton2)
        Me.GroupBox32.Controls.Add(Me.icDetInquiryButton1)
        Me.GroupBox32.Location = New System.Drawing.Point(7, 154)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(177, 88)
        Me.GroupBox32.TabIndex = 14
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "お問合せボタン"
        '
        'icDetInquiryButton2
        '
        Me.icDetInquiryButton2.AnimeGif = Nothing
        Me.icDetInquiryButton2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetInquiryButton2.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetInquiryButton2.ImageName = "one_inquiry_on.png"
        Me.icDetInquiryButton2.Location = New System.Drawing.Point(13, 51)
        Me.icDetInquiryButton2.Name = "icDetInquiryButton2"
        Me.icDetInquiryButton2.Size = New System.Drawing.Size(150, 26)
        Me.icDetInquiryButton2.TabIndex = 7
        '
        'icDetInquiryButton1
        '
        Me.icDetInquiryButton1.AnimeGif = Nothing
        Me.icDetInquiryButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetInquiryButton1.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetInquiryButton1.ImageName = "one_inquiry.png"
        Me.icDetInquiryButton1.Location = New System.Drawing.Point(13, 19)
        Me.icDetInquiryButton1.Name = "icDetInquiryButton1"
        Me.icDetInquiryButton1.Size = New System.Drawing.Size(150, 26)
        Me.icDetInquiryButton1.TabIndex = 6
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.icDetCollectFavorite2)
        Me.GroupBox31.Controls.Add(Me.icDetCollectFavorite1)
        Me.GroupBox31.Location = New System.Drawing.Point(373, 8)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(231, 88)
        Me.GroupBox31.TabIndex = 13
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "まとめてお気に入り追加ボタン"
        '
        'icDetCollectFavorite2
        '
        Me.icDetCollectFavorite2.AnimeGif = Nothing
        Me.icDetCollectFavorite2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectFavorite2.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectFavorite2.ImageName = "all_favorite_on.png"
        Me.icDetCollectFavorite2.Location = New System.Drawing.Point(13, 51)
        Me.icDetCollectFavorite2.Name = "icDetCollectFavorite2"
        Me.icDetCollectFavorite2.Size = New System.Drawing.Size(204, 26)
        Me.icDetCollectFavorite2.TabIndex = 7
        '
        'icDetCollectFavorite1
        '
        Me.icDetCollectFavorite1.AnimeGif = Nothing
        Me.icDetCollectFavorite1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectFavorite1.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectFavorite1.ImageName = "all_favorite.png"
        Me.icDetCollectFavorite1.Location = New System.Drawing.Point(13, 19)
        Me.icDetCollectFavorite1.Name = "icDetCollectFavorite1"
        Me.icDetCollectFavorite1.Size = New System.Drawing.Size(204, 26)
        Me.icDetCollectFavorite1.TabIndex = 6
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.icDetCollectInquiry2)
        Me.GroupBox30.Controls.Add(Me.icDetCollectInquiry1)
        Me.GroupBox30.Location = New System.Drawing.Point(190, 8)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(177, 88)
        Me.GroupBox30.TabIndex = 12
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "まとめてお問合せボタン"
        '
        'icDetCollectInquiry2
        '
        Me.icDetCollectInquiry2.AnimeGif = Nothing
        Me.icDetCollectInquiry2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectInquiry2.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectInquiry2.ImageName = "all_inquiry_on.png"
        Me.icDetCollectInquiry2.Location = New System.Drawing.Point(13, 51)
        Me.icDetCollectInquiry2.Name = "icDetCollectInquiry2"
        Me.icDetCollectInquiry2.Size = New System.Drawing.Size(150, 26)
        Me.icDetCollectInquiry2.TabIndex = 7
        '
        'icDetCollectInquiry1
        '
        Me.icDetCollectInquiry1.AnimeGif = Nothing
        Me.icDetCollectInquiry1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectInquiry1.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectInquiry1.ImageName = "all_inquiry.png"
        Me.icDetCollectInquiry1.Location = New System.Drawing.Point(13, 19)
        Me.icDetCollectInquiry1.Name = "icDetCollectInquiry1"
        Me.icDetCollectInquiry1.Size = New System.Drawing.Size(150, 26)
        Me.icDetCollectInquiry1.TabIndex = 6
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.icDetCollectSelect2)
        Me.GroupBox29.Controls.Add(Me.icDetCollectSelect1)
        Me.GroupBox29.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(177, 88)
        Me.GroupBox29.TabIndex = 11
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "まとめて選択ボタン"
        '
        'icDetCollectSelect2
        '
        Me.icDetCollectSelect2.AnimeGif = Nothing
        Me.icDetCollectSelect2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectSelect2.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectSelect2.ImageName = "all_check_on.png"
        Me.icDetCollectSelect2.Location = New System.Drawing.Point(13, 51)
        Me.icDetCollectSelect2.Name = "icDetCollectSelect2"
        Me.icDetCollectSelect2.Size = New System.Drawing.Size(150, 26)
        Me.icDetCollectSelect2.TabIndex = 7
        '
        'icDetCollectSelect1
        '
        Me.icDetCollectSelect1.AnimeGif = Nothing
        Me.icDetCollectSelect1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icDetCollectSelect1.Filter = "画像ファイル(*.png)|*.png"
        Me.icDetCollectSelect1.ImageName = "all_check.png"
        Me.icDetCollectSelect1.Location = New System.Drawing.Point(13, 19)
        Me.icDetCollectSelect1.Name = "icDetCollectSelect1"
        Me.icDetCollectSelect1.Size = New System.Drawing.Size(150, 26)
        Me.icDetCollectSelect1.TabIndex = 6
        '
        'tabListItems
        '
        Me.tabListItems.AutoScroll = True
        Me.tabListItems.Controls.Add(Me.GroupBox58)
        Me.tabListItems.Controls.Add(Me.chkSyncHead)
        Me.tabListItems.Controls.Add(Me.GroupBox56)
        Me.tabListItems.Controls.Add(Me.GroupBox55)
        Me.tabListItems.Controls.Add(Me.GroupBox54)
        Me.tabListItems.Location = New System.Drawing.Point(4, 42)
        Me.tabListItems.Name = "tabListItems"
        Me.tabListItems.Size = New System.Drawing.Size(784, 208)
        Me.tabListItems.TabIndex = 10
        Me.tabListItems.Text = "表示項目(一覧)"
        Me.tabListItems.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.cmbUnderText)
        Me.GroupBox58.Location = New System.Drawing.Point(7, 366)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(148, 52)
        Me.GroupBox58.TabIndex = 13
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "帯下段表示項目"
        '
        'cmbUnderText
        '
        Me.cmbUnderText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnderText.FormattingEnabled = True
        Me.cmbUnderText.Items.AddRange(New Object() {"特色", "Webコメント"})
        Me.cmbUnderText.Location = New System.Drawing.Point(13, 19)
        Me.cmbUnderText.Name = "cmbUnderText"
        Me.cmbUnderText.Size = New System.Drawing.Size(121, 21)
        Me.cmbUnderText.TabIndex = 0
        '
        'chkSyncHead
        '
        Me.chkSyncHead.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSyncHead.AutoSize = True
        Me.chkSyncHead.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyncHead.ForeColor = System.Drawing.Color.Gray
        Me.chkSyncHead.Location = New System.Drawing.Point(711, 44)
        Me.chkSyncHead.Name = "chkSyncHead"
        Me.chkSyncHead.Size = New System.Drawing.Size(45, 23)
        Me.chkSyncHead.TabIndex = 12
        Me.chkSyncHead.Text = "↑↓"
        Me.chkSyncHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chkSyncHead, "項目選択時の表示名称への同期/非同期を切り替えます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在は非同期です")
        Me.chkSyncHead.UseVisualStyleBackColor = False
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.grdListItem)
        Me.GroupBox56.Location = New System.Drawing.Point(7, 217)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(749, 141)
        Me.GroupBox56.TabIndex = 11
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "表示項目選択"
        '
        'grdListItem
        '
        Me.grdListItem.AllowUserToAddRows = False
        Me.grdListItem.AllowUserToDeleteRows = False
        Me.grdListItem.AllowUserToResizeRows = False
        Me.grdListItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdListItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdListItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemColumn1, Me.ItemColumn2, Me.ItemColumn3, Me.ItemColumn4, Me.ItemColumn5, Me.ItemColumn6, Me.ItemColumn7})
        Me.grdListItem.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdListItem.Location = New System.Drawing.Point(13, 19)
        Me.grdListItem.MultiSelect = False
        Me.grdListItem.Name = "grdListItem"
        Me.grdListItem.RowHeadersWidth = 100
        Me.grdListItem.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdListItem.RowTemplate.Height = 21
        Me.grdListItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdListItem.Size = New System.Drawing.Size(723, 107)
        Me.grdListItem.TabIndex = 6
        '
        'ItemColumn1
        '
        Me.ItemColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn1.HeaderText = "列１"
        Me.ItemColumn1.MinimumWidth = 60
        Me.ItemColumn1.Name = "ItemColumn1"
        Me.ItemColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn2
        '
        Me.ItemColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn2.HeaderText = "列２"
        Me.ItemColumn2.MinimumWidth = 60
        Me.ItemColumn2.Name = "ItemColumn2"
        Me.ItemColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn3
        '
        Me.ItemColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn3.HeaderText = "列３"
        Me.ItemColumn3.MinimumWidth = 60
        Me.ItemColumn3.Name = "ItemColumn3"
        Me.ItemColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn4
        '
        Me.ItemColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn4.HeaderText = "列４"
        Me.ItemColumn4.MinimumWidth = 60
        Me.ItemColumn4.Name = "ItemColumn4"
        Me.ItemColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn5
        '
        Me.ItemColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn5.HeaderText = "列５"
        Me.ItemColumn5.MinimumWidth = 60
        Me.ItemColumn5.Name = "ItemColumn5"
        Me.ItemColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn6
        '
        Me.ItemColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn6.HeaderText = "列６"
        Me.ItemColumn6.MinimumWidth = 60
        Me.ItemColumn6.Name = "ItemColumn6"
        Me.ItemColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemColumn7
        '
        Me.ItemColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemColumn7.HeaderText = "列７"
        Me.ItemColumn7.MinimumWidth = 60
        Me.ItemColumn7.Name = "ItemColumn7"
        Me.ItemColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.grdListHead)
        Me.GroupBox55.Controls.Add(Me.Label47)
        Me.GroupBox55.Controls.Add(Me.lblListWidth)
        Me.GroupBox55.Location = New System.Drawing.Point(7, 63)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(749, 146)
        Me.GroupBox55.TabIndex = 10
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "項目表示名称"
        '
        'grdListHead
        '
        Me.grdListHead.AllowUserToAddRows = False
        Me.grdListHead.AllowUserToDeleteRows = False
        Me.grdListHead.AllowUserToResizeRows = False
        Me.grdListHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdListHead.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdListHead.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.grdListHead.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdListHead.Location = New System.Drawing.Point(13, 19)
        Me.grdListHead.MultiSelect = False
        Me.grdListHead.Name = "grdListHead"
        Me.grdListHead.RowHeadersWidth = 100
        Me.grdListHead.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdListHead.RowTemplate.Height = 21
        Me.grdListHead.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdListHead.Size = New System.Drawing.Size(723, 107)
        Me.grdListHead.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.HeaderText = "列１"
        Me.Column1.MinimumWidth = 60
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "列２"
        Me.Column2.MinimumWidth = 60
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column3.HeaderText = "列３"
        Me.Column3.MinimumWidth = 60
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column4.HeaderText = "列４"
        Me.Column4.MinimumWidth = 60
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column5.HeaderText = "列５"
        Me.Column5.MinimumWidth = 60
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column6.HeaderText = "列６"
        Me.Column6.MinimumWidth = 60
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column7.HeaderText = "列７"
        Me.Column7.MinimumWidth = 60
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(585, 129)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(151, 12)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "※列幅計は最大586pxです"
        '
        'lblListWidth
        '
        Me.lblListWidth.AutoSize = True
        Me.lblListWidth.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblListWidth.ForeColor = System.Drawing.Color.Green
        Me.lblListWidth.Location = New System.Drawing.Point(11, 129)
        Me.lblListWidth.Name = "lblListWidth"
        Me.lblListWidth.Size = New System.Drawing.Size(44, 12)
        Me.lblListWidth.TabIndex = 7
        Me.lblListWidth.Text = "列幅計"
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.rdbItemSyubetu1)
        Me.GroupBox54.Controls.Add(Me.rdbItemSyubetu2)
        Me.GroupBox54.Controls.Add(Me.rdbItemSyubetu3)
        Me.GroupBox54.Controls.Add(Me.rdbItemSyubetu5)
        Me.GroupBox54.Controls.Add(Me.rdbItemSyubetu4)
        Me.GroupBox54.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(615, 49)
        Me.GroupBox54.TabIndex = 8
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "設定種別"
        '
        'rdbItemSyubetu1
        '
        Me.rdbItemSyubetu1.AutoSize = True
        Me.rdbItemSyubetu1.Location = New System.Drawing.Point(13, 19)
        Me.rdbItemSyubetu1.Name = "rdbItemSyubetu1"
        Me.rdbItemSyubetu1.Size = New System.Drawing.Size(61, 17)
        Me.rdbItemSyubetu1.TabIndex = 1
        Me.rdbItemSyubetu1.TabStop = True
        Me.rdbItemSyubetu1.Text = "戸建て"
        Me.rdbItemSyubetu1.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetu2
        '
        Me.rdbItemSyubetu2.AutoSize = True
        Me.rdbItemSyubetu2.Location = New System.Drawing.Point(130, 19)
        Me.rdbItemSyubetu2.Name = "rdbItemSyubetu2"
        Me.rdbItemSyubetu2.Size = New System.Drawing.Size(73, 17)
        Me.rdbItemSyubetu2.TabIndex = 2
        Me.rdbItemSyubetu2.TabStop = True
        Me.rdbItemSyubetu2.Text = "マンション"
        Me.rdbItemSyubetu2.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetu3
        '
        Me.rdbItemSyubetu3.AutoSize = True
        Me.rdbItemSyubetu3.Location = New System.Drawing.Point(247, 19)
        Me.rdbItemSyubetu3.Name = "rdbItemSyubetu3"
        Me.rdbItemSyubetu3.Size = New System.Drawing.Size(51, 17)
        Me.rdbItemSyubetu3.TabIndex = 3
        Me.rdbItemSyubetu3.TabStop = True
        Me.rdbItemSyubetu3.Text = "土地"
        Me.rdbItemSyubetu3.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetu5
        '
        Me.rdbItemSyubetu5.AutoSize = True
        Me.rdbItemSyubetu5.Location = New System.Drawing.Point(481, 19)
        Me.rdbItemSyubetu5.Name = "rdbItemSyubetu5"
        Me.rdbItemSyubetu5.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetu5.TabIndex = 5
        Me.rdbItemSyubetu5.TabStop = True
        Me.rdbItemSyubetu5.Text = "建物一部"
        Me.rdbItemSyubetu5.UseVisualStyleBackColor = False
        '
        'rdbItemSyubetu4
        '
        Me.rdbItemSyubetu4.AutoSize = True
        Me.rdbItemSyubetu4.Location = New System.Drawing.Point(364, 19)
        Me.rdbItemSyubetu4.Name = "rdbItemSyubetu4"
        Me.rdbItemSyubetu4.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetu4.TabIndex = 4
        Me.rdbItemSyubetu4.TabStop = True
        Me.rdbItemSyubetu4.Text = "建物全部"
        Me.rdbItemSyubetu4.UseVisualStyleBackColor = True
        '
        'tabDetailItems
        '
        Me.tabDetailItems.AutoScroll = True
        Me.tabDetailItems.Controls.Add(Me.GroupBox71)
        Me.tabDetailItems.Controls.Add(Me.GroupBox65)
        Me.tabDetailItems.Controls.Add(Me.chkSyncHead2)
        Me.tabDetailItems.Controls.Add(Me.GroupBox59)
        Me.tabDetailItems.Controls.Add(Me.GroupBox60)
        Me.tabDetailItems.Controls.Add(Me.GroupBox57)
        Me.tabDetailItems.Location = New System.Drawing.Point(4, 42)
        Me.tabDetailItems.Name = "tabDetailItems"
        Me.tabDetailItems.Size = New System.Drawing.Size(784, 208)
        Me.tabDetailItems.TabIndex = 11
        Me.tabDetailItems.Text = "表示項目(詳細)"
        Me.tabDetailItems.UseVisualStyleBackColor = True
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.cmbTitle03)
        Me.GroupBox71.Controls.Add(Me.Label55)
        Me.GroupBox71.Controls.Add(Me.txtTitle03)
        Me.GroupBox71.Location = New System.Drawing.Point(7, 63)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(416, 56)
        Me.GroupBox71.TabIndex = 18
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "見出し項目追加"
        '
        'cmbTitle03
        '
        Me.cmbTitle03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle03.FormattingEnabled = True
        Me.cmbTitle03.Location = New System.Drawing.Point(281, 22)
        Me.cmbTitle03.Name = "cmbTitle03"
        Me.cmbTitle03.Size = New System.Drawing.Size(121, 21)
        Me.cmbTitle03.TabIndex = 13
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 25)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(46, 13)
        Me.Label55.TabIndex = 12
        Me.Label55.Text = "項目名"
        '
        'txtTitle03
        '
        Me.txtTitle03.Location = New System.Drawing.Point(57, 22)
        Me.txtTitle03.Name = "txtTitle03"
        Me.txtTitle03.Size = New System.Drawing.Size(218, 20)
        Me.txtTitle03.TabIndex = 0
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.grdDetailBottom)
        Me.GroupBox65.Location = New System.Drawing.Point(7, 428)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(749, 476)
        Me.GroupBox65.TabIndex = 17
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "表示項目(下部)"
        '
        'grdDetailBottom
        '
        Me.grdDetailBottom.AllowUserToAddRows = False
        Me.grdDetailBottom.AllowUserToDeleteRows = False
        Me.grdDetailBottom.AllowUserToResizeRows = False
        Me.grdDetailBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDetailBottom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetailBottom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailBottomName1, Me.DetailBottomItem1, Me.DetailBottomName2, Me.DetailBottomItem2})
        Me.grdDetailBottom.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdDetailBottom.Location = New System.Drawing.Point(13, 19)
        Me.grdDetailBottom.MultiSelect = False
        Me.grdDetailBottom.Name = "grdDetailBottom"
        Me.grdDetailBottom.RowHeadersVisible = False
        Me.grdDetailBottom.RowHeadersWidth = 100
        Me.grdDetailBottom.RowTemplate.Height = 21
        Me.grdDetailBottom.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdDetailBottom.Size = New System.Drawing.Size(723, 443)
        Me.grdDetailBottom.TabIndex = 0
        '
        'DetailBottomName1
        '
        Me.DetailBottomName1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailBottomName1.HeaderText = "名称１"
        Me.DetailBottomName1.MinimumWidth = 60
        Me.DetailBottomName1.Name = "DetailBottomName1"
        Me.DetailBottomName1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailBottomItem1
        '
        Me.DetailBottomItem1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailBottomItem1.HeaderText = "項目１"
        Me.DetailBottomItem1.MinimumWidth = 60
        Me.DetailBottomItem1.Name = "DetailBottomItem1"
        Me.DetailBottomItem1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DetailBottomName2
        '
        Me.DetailBottomName2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailBottomName2.HeaderText = "名称２"
        Me.DetailBottomName2.MinimumWidth = 60
        Me.DetailBottomName2.Name = "DetailBottomName2"
        Me.DetailBottomName2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailBottomItem2
        '
        Me.DetailBottomItem2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailBottomItem2.HeaderText = "項目２"
        Me.DetailBottomItem2.MinimumWidth = 60
        Me.DetailBottomItem2.Name = "DetailBottomItem2"
        Me.DetailBottomItem2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'chkSyncHead2
        '
        Me.chkSyncHead2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSyncHead2.AutoSize = True
        Me.chkSyncHead2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyncHead2.ForeColor = System.Drawing.Color.Gray
        Me.chkSyncHead2.Location = New System.Drawing.Point(711, 106)
        Me.chkSyncHead2.Name = "chkSyncHead2"
        Me.chkSyncHead2.Size = New System.Drawing.Size(45, 23)
        Me.chkSyncHead2.TabIndex = 15
        Me.chkSyncHead2.Text = "↑↓"
        Me.chkSyncHead2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chkSyncHead2, "項目選択時の表示名称への同期/非同期を切り替えます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在は非同期です")
        Me.chkSyncHead2.UseVisualStyleBackColor = False
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.grdDetailItem)
        Me.GroupBox59.Location = New System.Drawing.Point(7, 279)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(749, 141)
        Me.GroupBox59.TabIndex = 14
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "表示項目選択(上部)"
        '
        'grdDetailItem
        '
        Me.grdDetailItem.AllowUserToAddRows = False
        Me.grdDetailItem.AllowUserToDeleteRows = False
        Me.grdDetailItem.AllowUserToResizeRows = False
        Me.grdDetailItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDetailItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetailItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailItemCol1, Me.DetailItemCol2, Me.DetailItemCol3, Me.DetailItemCol4, Me.DetailItemCol5})
        Me.grdDetailItem.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdDetailItem.Location = New System.Drawing.Point(13, 19)
        Me.grdDetailItem.MultiSelect = False
        Me.grdDetailItem.Name = "grdDetailItem"
        Me.grdDetailItem.RowHeadersWidth = 100
        Me.grdDetailItem.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdDetailItem.RowTemplate.Height = 21
        Me.grdDetailItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdDetailItem.Size = New System.Drawing.Size(723, 107)
        Me.grdDetailItem.TabIndex = 6
        '
        'DetailItemCol1
        '
        Me.DetailItemCol1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailItemCol1.HeaderText = "列１"
        Me.DetailItemCol1.MinimumWidth = 60
        Me.DetailItemCol1.Name = "DetailItemCol1"
        Me.DetailItemCol1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    End Sub
End Class
