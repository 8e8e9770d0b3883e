Partial Class frmDesign
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeItemToSmfTabs()
        '
        'DetailItemCol2
        '
        Me.DetailItemCol2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailItemCol2.HeaderText = "列２"
        Me.DetailItemCol2.MinimumWidth = 60
        Me.DetailItemCol2.Name = "DetailItemCol2"
        Me.DetailItemCol2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DetailItemCol3
        '
        Me.DetailItemCol3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailItemCol3.HeaderText = "列３"
        Me.DetailItemCol3.MinimumWidth = 60
        Me.DetailItemCol3.Name = "DetailItemCol3"
        Me.DetailItemCol3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DetailItemCol4
        '
        Me.DetailItemCol4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailItemCol4.HeaderText = "列４"
        Me.DetailItemCol4.MinimumWidth = 60
        Me.DetailItemCol4.Name = "DetailItemCol4"
        Me.DetailItemCol4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DetailItemCol5
        '
        Me.DetailItemCol5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailItemCol5.HeaderText = "列５"
        Me.DetailItemCol5.MinimumWidth = 60
        Me.DetailItemCol5.Name = "DetailItemCol5"
        Me.DetailItemCol5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.grdDetailHead)
        Me.GroupBox60.Controls.Add(Me.Label48)
        Me.GroupBox60.Controls.Add(Me.lblListWidthDet)
        Me.GroupBox60.Location = New System.Drawing.Point(7, 125)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(749, 146)
        Me.GroupBox60.TabIndex = 13
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "項目表示名称(上部)"
        '
        'grdDetailHead
        '
        Me.grdDetailHead.AllowUserToAddRows = False
        Me.grdDetailHead.AllowUserToDeleteRows = False
        Me.grdDetailHead.AllowUserToResizeRows = False
        Me.grdDetailHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDetailHead.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetailHead.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DetailHeadCol1, Me.DetailHeadCol2, Me.DetailHeadCol3, Me.DetailHeadCol4, Me.DetailHeadCol5})
        Me.grdDetailHead.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdDetailHead.Location = New System.Drawing.Point(13, 19)
        Me.grdDetailHead.MultiSelect = False
        Me.grdDetailHead.Name = "grdDetailHead"
        Me.grdDetailHead.RowHeadersWidth = 100
        Me.grdDetailHead.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdDetailHead.RowTemplate.Height = 21
        Me.grdDetailHead.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdDetailHead.Size = New System.Drawing.Size(723, 107)
        Me.grdDetailHead.TabIndex = 0
        '
        'DetailHeadCol1
        '
        Me.DetailHeadCol1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailHeadCol1.HeaderText = "列１"
        Me.DetailHeadCol1.MinimumWidth = 60
        Me.DetailHeadCol1.Name = "DetailHeadCol1"
        Me.DetailHeadCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailHeadCol2
        '
        Me.DetailHeadCol2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailHeadCol2.HeaderText = "列２"
        Me.DetailHeadCol2.MinimumWidth = 60
        Me.DetailHeadCol2.Name = "DetailHeadCol2"
        Me.DetailHeadCol2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailHeadCol3
        '
        Me.DetailHeadCol3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailHeadCol3.HeaderText = "列３"
        Me.DetailHeadCol3.MinimumWidth = 60
        Me.DetailHeadCol3.Name = "DetailHeadCol3"
        Me.DetailHeadCol3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailHeadCol4
        '
        Me.DetailHeadCol4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailHeadCol4.HeaderText = "列４"
        Me.DetailHeadCol4.MinimumWidth = 60
        Me.DetailHeadCol4.Name = "DetailHeadCol4"
        Me.DetailHeadCol4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DetailHeadCol5
        '
        Me.DetailHeadCol5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DetailHeadCol5.HeaderText = "列５"
        Me.DetailHeadCol5.MinimumWidth = 60
        Me.DetailHeadCol5.Name = "DetailHeadCol5"
        Me.DetailHeadCol5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(585, 129)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(151, 12)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "※列幅計は最大875pxです"
        '
        'lblListWidthDet
        '
        Me.lblListWidthDet.AutoSize = True
        Me.lblListWidthDet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblListWidthDet.ForeColor = System.Drawing.Color.Green
        Me.lblListWidthDet.Location = New System.Drawing.Point(11, 129)
        Me.lblListWidthDet.Name = "lblListWidthDet"
        Me.lblListWidthDet.Size = New System.Drawing.Size(44, 12)
        Me.lblListWidthDet.TabIndex = 7
        Me.lblListWidthDet.Text = "列幅計"
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.rdbItemSyubetuDet1)
        Me.GroupBox57.Controls.Add(Me.rdbItemSyubetuDet2)
        Me.GroupBox57.Controls.Add(Me.rdbItemSyubetuDet3)
        Me.GroupBox57.Controls.Add(Me.rdbItemSyubetuDet5)
        Me.GroupBox57.Controls.Add(Me.rdbItemSyubetuDet4)
        Me.GroupBox57.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(615, 49)
        Me.GroupBox57.TabIndex = 9
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "設定種別"
        '
        'rdbItemSyubetuDet1
        '
        Me.rdbItemSyubetuDet1.AutoSize = True
        Me.rdbItemSyubetuDet1.Location = New System.Drawing.Point(13, 19)
        Me.rdbItemSyubetuDet1.Name = "rdbItemSyubetuDet1"
        Me.rdbItemSyubetuDet1.Size = New System.Drawing.Size(61, 17)
        Me.rdbItemSyubetuDet1.TabIndex = 1
        Me.rdbItemSyubetuDet1.TabStop = True
        Me.rdbItemSyubetuDet1.Text = "戸建て"
        Me.rdbItemSyubetuDet1.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDet2
        '
        Me.rdbItemSyubetuDet2.AutoSize = True
        Me.rdbItemSyubetuDet2.Location = New System.Drawing.Point(130, 19)
        Me.rdbItemSyubetuDet2.Name = "rdbItemSyubetuDet2"
        Me.rdbItemSyubetuDet2.Size = New System.Drawing.Size(73, 17)
        Me.rdbItemSyubetuDet2.TabIndex = 2
        Me.rdbItemSyubetuDet2.TabStop = True
        Me.rdbItemSyubetuDet2.Text = "マンション"
        Me.rdbItemSyubetuDet2.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDet3
        '
        Me.rdbItemSyubetuDet3.AutoSize = True
        Me.rdbItemSyubetuDet3.Location = New System.Drawing.Point(247, 19)
        Me.rdbItemSyubetuDet3.Name = "rdbItemSyubetuDet3"
        Me.rdbItemSyubetuDet3.Size = New System.Drawing.Size(51, 17)
        Me.rdbItemSyubetuDet3.TabIndex = 3
        Me.rdbItemSyubetuDet3.TabStop = True
        Me.rdbItemSyubetuDet3.Text = "土地"
        Me.rdbItemSyubetuDet3.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDet5
        '
        Me.rdbItemSyubetuDet5.AutoSize = True
        Me.rdbItemSyubetuDet5.Location = New System.Drawing.Point(481, 19)
        Me.rdbItemSyubetuDet5.Name = "rdbItemSyubetuDet5"
        Me.rdbItemSyubetuDet5.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuDet5.TabIndex = 5
        Me.rdbItemSyubetuDet5.TabStop = True
        Me.rdbItemSyubetuDet5.Text = "建物一部"
        Me.rdbItemSyubetuDet5.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDet4
        '
        Me.rdbItemSyubetuDet4.AutoSize = True
        Me.rdbItemSyubetuDet4.Location = New System.Drawing.Point(364, 19)
        Me.rdbItemSyubetuDet4.Name = "rdbItemSyubetuDet4"
        Me.rdbItemSyubetuDet4.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuDet4.TabIndex = 4
        Me.rdbItemSyubetuDet4.TabStop = True
        Me.rdbItemSyubetuDet4.Text = "建物全部"
        Me.rdbItemSyubetuDet4.UseVisualStyleBackColor = True
        '
        'tabOther
        '
        Me.tabOther.AutoScroll = True
        Me.tabOther.Controls.Add(Me.GroupBox52)
        Me.tabOther.Controls.Add(Me.GroupBox51)
        Me.tabOther.Controls.Add(Me.GroupBox47)
        Me.tabOther.Controls.Add(Me.GroupBox46)
        Me.tabOther.Controls.Add(Me.GroupBox45)
        Me.tabOther.Controls.Add(Me.GroupBox44)
        Me.tabOther.Controls.Add(Me.GroupBox43)
        Me.tabOther.Controls.Add(Me.GroupBox42)
        Me.tabOther.Controls.Add(Me.GroupBox41)
        Me.tabOther.Controls.Add(Me.GroupBox40)
        Me.tabOther.Location = New System.Drawing.Point(4, 42)
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Size = New System.Drawing.Size(784, 208)
        Me.tabOther.TabIndex = 6
        Me.tabOther.Text = "その他"
        Me.tabOther.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.txtArea)
        Me.GroupBox52.Location = New System.Drawing.Point(7, 410)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(611, 46)
        Me.GroupBox52.TabIndex = 24
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "SEOエリア名"
        '
        'txtArea
        '
        Me.txtArea.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtArea.Location = New System.Drawing.Point(10, 18)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(590, 20)
        Me.txtArea.TabIndex = 0
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.txtCompany)
        Me.GroupBox51.Location = New System.Drawing.Point(7, 358)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(611, 46)
        Me.GroupBox51.TabIndex = 23
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "会社名"
        '
        'txtCompany
        '
        Me.txtCompany.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtCompany.Location = New System.Drawing.Point(10, 18)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(590, 20)
        Me.txtCompany.TabIndex = 0
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.icImgAnime)
        Me.GroupBox47.Location = New System.Drawing.Point(139, 60)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(126, 123)
        Me.GroupBox47.TabIndex = 22
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "画像読込アニメGIF"
        '
        'icImgAnime
        '
        Me.icImgAnime.AnimeGif = "loading_delay.gif"
        Me.icImgAnime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icImgAnime.Filter = "画像ファイル(*.gif)|*.gif"
        Me.icImgAnime.ImageName = ""
        Me.icImgAnime.Location = New System.Drawing.Point(13, 19)
        Me.icImgAnime.Name = "icImgAnime"
        Me.icImgAnime.Size = New System.Drawing.Size(100, 90)
        Me.icImgAnime.TabIndex = 6
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.icSearchAnime)
        Me.GroupBox46.Location = New System.Drawing.Point(7, 60)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(126, 123)
        Me.GroupBox46.TabIndex = 21
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "検索中アニメGIF"
        '
        'icSearchAnime
        '
        Me.icSearchAnime.AnimeGif = "loading3.gif"
        Me.icSearchAnime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icSearchAnime.Filter = "画像ファイル(*.gif)|*.gif"
        Me.icSearchAnime.ImageName = ""
        Me.icSearchAnime.Location = New System.Drawing.Point(13, 19)
        Me.icSearchAnime.Name = "icSearchAnime"
        Me.icSearchAnime.Size = New System.Drawing.Size(100, 90)
        Me.icSearchAnime.TabIndex = 6
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Label44)
        Me.GroupBox45.Controls.Add(Me.icFavicon)
        Me.GroupBox45.Location = New System.Drawing.Point(7, 304)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(611, 48)
        Me.GroupBox45.TabIndex = 20
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "favicon"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(33, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(570, 12)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "※ブラウザのタブやアドレスバーに表示されるアイコンです。16×16ピクセルのアイコン(*.ico)を設定して" & _
            "ください。"
        '
        'icFavicon
        '
        Me.icFavicon.AnimeGif = Nothing
        Me.icFavicon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icFavicon.Filter = "アイコンファイル(*.ico)|*.ico"
        Me.icFavicon.ImageName = "favicon.ico"
        Me.icFavicon.Location = New System.Drawing.Point(13, 19)
        Me.icFavicon.Name = "icFavicon"
        Me.icFavicon.Size = New System.Drawing.Size(18, 18)
        Me.icFavicon.TabIndex = 6
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.ccPriceFont)
        Me.GroupBox44.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(958, 46)
        Me.GroupBox44.TabIndex = 19
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "価格文字色"
        '
        'ccPriceFont
        '
        Me.ccPriceFont.BackColor = System.Drawing.Color.Transparent
        Me.ccPriceFont.ColorDialog = Me.ColorDialog
        Me.ccPriceFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccPriceFont.Location = New System.Drawing.Point(10, 18)
        Me.ccPriceFont.Name = "ccPriceFont"
        Me.ccPriceFont.Size = New System.Drawing.Size(75, 19)
        Me.ccPriceFont.TabIndex = 0
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.Label43)
        Me.GroupBox43.Controls.Add(Me.icRecommend)
        Me.GroupBox43.Location = New System.Drawing.Point(7, 208)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(958, 90)
        Me.GroupBox43.TabIndex = 18
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "お勧め物件見出し"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(11, 72)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(199, 12)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "※横幅930ピクセル以内を推奨します"
        '
        'icRecommend
        '
        Me.icRecommend.AnimeGif = Nothing
        Me.icRecommend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icRecommend.Filter = "画像ファイル(*.png)|*.png"
        Me.icRecommend.ImageName = "recommend.png"
        Me.icRecommend.Location = New System.Drawing.Point(13, 19)
        Me.icRecommend.Name = "icRecommend"
        Me.icRecommend.Size = New System.Drawing.Size(932, 48)
        Me.icRecommend.TabIndex = 6
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.ccOtherBorder)
        Me.GroupBox42.Location = New System.Drawing.Point(271, 156)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(498, 46)
        Me.GroupBox42.TabIndex = 17
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "枠線色"
        '
        'ccOtherBorder
        '
        Me.ccOtherBorder.BackColor = System.Drawing.Color.Transparent
        Me.ccOtherBorder.ColorDialog = Me.ColorDialog
        Me.ccOtherBorder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ccOtherBorder.Location = New System.Drawing.Point(10, 18)
        Me.ccOtherBorder.Name = "ccOtherBorder"
        Me.ccOtherBorder.Size = New System.Drawing.Size(75, 19)
        Me.ccOtherBorder.TabIndex = 0
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.Label42)
        Me.GroupBox41.Controls.Add(Me.icNearShow)
        Me.GroupBox41.Location = New System.Drawing.Point(523, 60)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(246, 90)
        Me.GroupBox41.TabIndex = 15
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "最近見た物件見出し"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(11, 70)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(199, 12)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "※横幅218ピクセル以内を推奨します"
        '
        'icNearShow
        '
        Me.icNearShow.AnimeGif = Nothing
        Me.icNearShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icNearShow.Filter = "画像ファイル(*.png)|*.png"
        Me.icNearShow.ImageName = "near_view.png"
        Me.icNearShow.Location = New System.Drawing.Point(13, 19)
        Me.icNearShow.Name = "icNearShow"
        Me.icNearShow.Size = New System.Drawing.Size(220, 46)
        Me.icNearShow.TabIndex = 6
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label41)
        Me.GroupBox40.Controls.Add(Me.icRankTitle)
        Me.GroupBox40.Location = New System.Drawing.Point(271, 60)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(246, 90)
        Me.GroupBox40.TabIndex = 14
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "ランキング見出し"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(11, 70)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(199, 12)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "※横幅218ピクセル以内を推奨します"
        '
        'icRankTitle
        '
        Me.icRankTitle.AnimeGif = Nothing
        Me.icRankTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icRankTitle.Filter = "画像ファイル(*.png)|*.png"
        Me.icRankTitle.ImageName = "ranking.png"
        Me.icRankTitle.Location = New System.Drawing.Point(13, 19)
        Me.icRankTitle.Name = "icRankTitle"
        Me.icRankTitle.Size = New System.Drawing.Size(220, 46)
        Me.icRankTitle.TabIndex = 6
        '
        'tabCustom
        '
        Me.tabCustom.Controls.Add(Me.Label46)
        Me.tabCustom.Controls.Add(Me.txtCustomFooter)
        Me.tabCustom.Location = New System.Drawing.Point(4, 42)
        Me.tabCustom.Name = "tabCustom"
        Me.tabCustom.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCustom.Size = New System.Drawing.Size(784, 208)
        Me.tabCustom.TabIndex = 9
        Me.tabCustom.Text = "カスタムフッタ"
        Me.tabCustom.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(7, 193)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(269, 12)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "※HTMLソースを貼り付けるか直接入力してください"
        '
        'txtCustomFooter
        '
        Me.txtCustomFooter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomFooter.Location = New System.Drawing.Point(7, 6)
        Me.txtCustomFooter.Multiline = True
        Me.txtCustomFooter.Name = "txtCustomFooter"
        Me.txtCustomFooter.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustomFooter.Size = New System.Drawing.Size(768, 182)
        Me.txtCustomFooter.TabIndex = 0
        '
        'tabSMF
        '
        Me.tabSMF.Controls.Add(Me.GroupBox53)
        Me.tabSMF.Controls.Add(Me.GroupBox50)
        Me.tabSMF.Location = New System.Drawing.Point(4, 42)
        Me.tabSMF.Name = "tabSMF"
        Me.tabSMF.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSMF.Size = New System.Drawing.Size(784, 208)
        Me.tabSMF.TabIndex = 8
        Me.tabSMF.Text = "スマートフォン"
        Me.tabSMF.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.txtTel)
        Me.GroupBox53.Location = New System.Drawing.Point(7, 122)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(527, 46)
        Me.GroupBox53.TabIndex = 24
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "問合せ電話番号"
        '
        'txtTel
        '
        Me.txtTel.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTel.Location = New System.Drawing.Point(10, 18)
        Me.txtTel.MaxLength = 20
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(143, 20)
        Me.txtTel.TabIndex = 0
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.icSmfHead)
        Me.GroupBox50.Controls.Add(Me.Label45)
        Me.GroupBox50.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(527, 108)
        Me.GroupBox50.TabIndex = 7
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "ヘッダ画像"
        '
        'icSmfHead
        '
        Me.icSmfHead.AnimeGif = Nothing
        Me.icSmfHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.icSmfHead.ImageName = "search-img.png"
        Me.icSmfHead.Location = New System.Drawing.Point(13, 24)
        Me.icSmfHead.Name = "icSmfHead"
        Me.icSmfHead.Size = New System.Drawing.Size(500, 62)
        Me.icSmfHead.TabIndex = 8
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(11, 89)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(192, 12)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "※縦幅60ピクセル以内を推奨します"
        '
        'tabListItemsSMF
        '
        Me.tabListItemsSMF.AutoScroll = True
        Me.tabListItemsSMF.Controls.Add(Me.chkSyncHead3)
        Me.tabListItemsSMF.Controls.Add(Me.GroupBox61)
        Me.tabListItemsSMF.Controls.Add(Me.GroupBox62)
        Me.tabListItemsSMF.Location = New System.Drawing.Point(4, 42)
        Me.tabListItemsSMF.Name = "tabListItemsSMF"
        Me.tabListItemsSMF.Size = New System.Drawing.Size(784, 208)
        Me.tabListItemsSMF.TabIndex = 12
        Me.tabListItemsSMF.Text = "表示項目(一覧)(S)"
        Me.tabListItemsSMF.UseVisualStyleBackColor = True
        '
        'chkSyncHead3
        '
        Me.chkSyncHead3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSyncHead3.AutoSize = True
        Me.chkSyncHead3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyncHead3.ForeColor = System.Drawing.Color.Gray
        Me.chkSyncHead3.Location = New System.Drawing.Point(711, 44)
        Me.chkSyncHead3.Name = "chkSyncHead3"
        Me.chkSyncHead3.Size = New System.Drawing.Size(45, 23)
        Me.chkSyncHead3.TabIndex = 13
        Me.chkSyncHead3.Text = "↑↓"
        Me.chkSyncHead3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chkSyncHead3, "項目選択時の表示名称への同期/非同期を切り替えます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在は非同期です")
        Me.chkSyncHead3.UseVisualStyleBackColor = False
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.grdListItemSMF)
        Me.GroupBox61.Location = New System.Drawing.Point(7, 63)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(749, 141)
        Me.GroupBox61.TabIndex = 12
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "表示項目"
        '
        'grdListItemSMF
        '
        Me.grdListItemSMF.AllowUserToAddRows = False
        Me.grdListItemSMF.AllowUserToDeleteRows = False
        Me.grdListItemSMF.AllowUserToResizeRows = False
        Me.grdListItemSMF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdListItemSMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdListItemSMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.smfListName1, Me.smfListItem1, Me.smfListName2, Me.smfListItem2, Me.smfListName3, Me.smfListItem3, Me.smfListName4, Me.smfListItem4})
        Me.grdListItemSMF.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdListItemSMF.Location = New System.Drawing.Point(13, 19)
        Me.grdListItemSMF.MultiSelect = False
        Me.grdListItemSMF.Name = "grdListItemSMF"
        Me.grdListItemSMF.RowHeadersVisible = False
        Me.grdListItemSMF.RowHeadersWidth = 100
        Me.grdListItemSMF.RowTemplate.Height = 21
        Me.grdListItemSMF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdListItemSMF.Size = New System.Drawing.Size(723, 107)
        Me.grdListItemSMF.TabIndex = 0
        '
        'smfListName1
        '
        Me.smfListName1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListName1.HeaderText = "名称１"
        Me.smfListName1.MinimumWidth = 60
        Me.smfListName1.Name = "smfListName1"
        Me.smfListName1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'smfListItem1
        '
        Me.smfListItem1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListItem1.HeaderText = "項目１"
        Me.smfListItem1.MinimumWidth = 60
        Me.smfListItem1.Name = "smfListItem1"
        Me.smfListItem1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'smfListName2
        '
        Me.smfListName2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListName2.HeaderText = "名称２"
        Me.smfListName2.MinimumWidth = 60
        Me.smfListName2.Name = "smfListName2"
        Me.smfListName2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'smfListItem2
        '
        Me.smfListItem2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListItem2.HeaderText = "項目２"
        Me.smfListItem2.MinimumWidth = 60
        Me.smfListItem2.Name = "smfListItem2"
        Me.smfListItem2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'smfListName3
        '
        Me.smfListName3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListName3.HeaderText = "名称３"
        Me.smfListName3.MinimumWidth = 60
        Me.smfListName3.Name = "smfListName3"
        Me.smfListName3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'smfListItem3
        '
        Me.smfListItem3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListItem3.HeaderText = "項目３"
        Me.smfListItem3.MinimumWidth = 60
        Me.smfListItem3.Name = "smfListItem3"
        Me.smfListItem3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'smfListName4
        '
        Me.smfListName4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfListName4.HeaderText = "名称４"
        Me.smfListName4.MinimumWidth = 60
        Me.smfListName4.Name = "smfListName4"
        Me.smfListName4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'smfListItem4
        '
        Me.smfListItem4.HeaderText = "項目４"
        Me.smfListItem4.Name = "smfListItem4"
        Me.smfListItem4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.rdbItemSyubetuS1)
        Me.GroupBox62.Controls.Add(Me.rdbItemSyubetuS2)
        Me.GroupBox62.Controls.Add(Me.rdbItemSyubetuS3)
        Me.GroupBox62.Controls.Add(Me.rdbItemSyubetuS5)
        Me.GroupBox62.Controls.Add(Me.rdbItemSyubetuS4)
        Me.GroupBox62.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(615, 49)
        Me.GroupBox62.TabIndex = 11
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "設定種別"
        '
        'rdbItemSyubetuS1
        '
        Me.rdbItemSyubetuS1.AutoSize = True
        Me.rdbItemSyubetuS1.Location = New System.Drawing.Point(13, 19)
        Me.rdbItemSyubetuS1.Name = "rdbItemSyubetuS1"
        Me.rdbItemSyubetuS1.Size = New System.Drawing.Size(61, 17)
        Me.rdbItemSyubetuS1.TabIndex = 1
        Me.rdbItemSyubetuS1.TabStop = True
        Me.rdbItemSyubetuS1.Text = "戸建て"
        Me.rdbItemSyubetuS1.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuS2
        '
        Me.rdbItemSyubetuS2.AutoSize = True
        Me.rdbItemSyubetuS2.Location = New System.Drawing.Point(130, 19)
        Me.rdbItemSyubetuS2.Name = "rdbItemSyubetuS2"
        Me.rdbItemSyubetuS2.Size = New System.Drawing.Size(73, 17)
        Me.rdbItemSyubetuS2.TabIndex = 2
        Me.rdbItemSyubetuS2.TabStop = True
        Me.rdbItemSyubetuS2.Text = "マンション"
        Me.rdbItemSyubetuS2.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuS3
        '
        Me.rdbItemSyubetuS3.AutoSize = True
        Me.rdbItemSyubetuS3.Location = New System.Drawing.Point(247, 19)
        Me.rdbItemSyubetuS3.Name = "rdbItemSyubetuS3"
        Me.rdbItemSyubetuS3.Size = New System.Drawing.Size(51, 17)
        Me.rdbItemSyubetuS3.TabIndex = 3
        Me.rdbItemSyubetuS3.TabStop = True
        Me.rdbItemSyubetuS3.Text = "土地"
        Me.rdbItemSyubetuS3.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuS5
        '
        Me.rdbItemSyubetuS5.AutoSize = True
        Me.rdbItemSyubetuS5.Location = New System.Drawing.Point(481, 19)
        Me.rdbItemSyubetuS5.Name = "rdbItemSyubetuS5"
        Me.rdbItemSyubetuS5.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuS5.TabIndex = 5
        Me.rdbItemSyubetuS5.TabStop = True
        Me.rdbItemSyubetuS5.Text = "建物一部"
        Me.rdbItemSyubetuS5.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuS4
        '
        Me.rdbItemSyubetuS4.AutoSize = True
        Me.rdbItemSyubetuS4.Location = New System.Drawing.Point(364, 19)
        Me.rdbItemSyubetuS4.Name = "rdbItemSyubetuS4"
        Me.rdbItemSyubetuS4.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuS4.TabIndex = 4
        Me.rdbItemSyubetuS4.TabStop = True
        Me.rdbItemSyubetuS4.Text = "建物全部"
        Me.rdbItemSyubetuS4.UseVisualStyleBackColor = True
        '
        'tabDetailItemsSMF
        '
        Me.tabDetailItemsSMF.AutoScroll = True
        Me.tabDetailItemsSMF.Controls.Add(Me.chkSyncHead4)
        Me.tabDetailItemsSMF.Controls.Add(Me.GroupBox63)
        Me.tabDetailItemsSMF.Controls.Add(Me.GroupBox64)
        Me.tabDetailItemsSMF.Location = New System.Drawing.Point(4, 42)
        Me.tabDetailItemsSMF.Name = "tabDetailItemsSMF"
        Me.tabDetailItemsSMF.Size = New System.Drawing.Size(784, 208)
        Me.tabDetailItemsSMF.TabIndex = 13
        Me.tabDetailItemsSMF.Text = "表示項目(詳細)(S)"
        Me.tabDetailItemsSMF.UseVisualStyleBackColor = True
        '
        'chkSyncHead4
        '
        Me.chkSyncHead4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSyncHead4.AutoSize = True
        Me.chkSyncHead4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyncHead4.ForeColor = System.Drawing.Color.Gray
        Me.chkSyncHead4.Location = New System.Drawing.Point(341, 69)
        Me.chkSyncHead4.Name = "chkSyncHead4"
        Me.chkSyncHead4.Size = New System.Drawing.Size(45, 23)
        Me.chkSyncHead4.TabIndex = 16
        Me.chkSyncHead4.Text = "↑↓"
        Me.chkSyncHead4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.chkSyncHead4, "項目選択時の表示名称への同期/非同期を切り替えます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在は非同期です")
        Me.chkSyncHead4.UseVisualStyleBackColor = False
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.grdDetailItemSMF)
        Me.GroupBox63.Location = New System.Drawing.Point(7, 63)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(328, 687)
        Me.GroupBox63.TabIndex = 15
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "表示項目"
        '
        'grdDetailItemSMF
        '
        Me.grdDetailItemSMF.AllowUserToAddRows = False
        Me.grdDetailItemSMF.AllowUserToDeleteRows = False
        Me.grdDetailItemSMF.AllowUserToResizeRows = False
        Me.grdDetailItemSMF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDetailItemSMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetailItemSMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.smfDetailName, Me.smfDetailItem})
        Me.grdDetailItemSMF.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.grdDetailItemSMF.Location = New System.Drawing.Point(13, 19)
        Me.grdDetailItemSMF.MultiSelect = False
        Me.grdDetailItemSMF.Name = "grdDetailItemSMF"
        Me.grdDetailItemSMF.RowHeadersVisible = False
        Me.grdDetailItemSMF.RowHeadersWidth = 100
        Me.grdDetailItemSMF.RowTemplate.Height = 21
        Me.grdDetailItemSMF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdDetailItemSMF.Size = New System.Drawing.Size(302, 653)
        Me.grdDetailItemSMF.TabIndex = 0
        '
        'smfDetailName
        '
        Me.smfDetailName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfDetailName.HeaderText = "名称"
        Me.smfDetailName.MinimumWidth = 60
        Me.smfDetailName.Name = "smfDetailName"
        Me.smfDetailName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'smfDetailItem
        '
        Me.smfDetailItem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.smfDetailItem.HeaderText = "項目"
        Me.smfDetailItem.MinimumWidth = 60
        Me.smfDetailItem.Name = "smfDetailItem"
        Me.smfDetailItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.rdbItemSyubetuDetS1)
        Me.GroupBox64.Controls.Add(Me.rdbItemSyubetuDetS2)
        Me.GroupBox64.Controls.Add(Me.rdbItemSyubetuDetS3)
        Me.GroupBox64.Controls.Add(Me.rdbItemSyubetuDetS5)
        Me.GroupBox64.Controls.Add(Me.rdbItemSyubetuDetS4)
        Me.GroupBox64.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(615, 49)
        Me.GroupBox64.TabIndex = 14
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "設定種別"
        '
        'rdbItemSyubetuDetS1
        '
        Me.rdbItemSyubetuDetS1.AutoSize = True
        Me.rdbItemSyubetuDetS1.Location = New System.Drawing.Point(13, 19)
        Me.rdbItemSyubetuDetS1.Name = "rdbItemSyubetuDetS1"
        Me.rdbItemSyubetuDetS1.Size = New System.Drawing.Size(61, 17)
        Me.rdbItemSyubetuDetS1.TabIndex = 1
        Me.rdbItemSyubetuDetS1.TabStop = True
        Me.rdbItemSyubetuDetS1.Text = "戸建て"
        Me.rdbItemSyubetuDetS1.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDetS2
        '
        Me.rdbItemSyubetuDetS2.AutoSize = True
        Me.rdbItemSyubetuDetS2.Location = New System.Drawing.Point(130, 19)
        Me.rdbItemSyubetuDetS2.Name = "rdbItemSyubetuDetS2"
        Me.rdbItemSyubetuDetS2.Size = New System.Drawing.Size(73, 17)
        Me.rdbItemSyubetuDetS2.TabIndex = 2
        Me.rdbItemSyubetuDetS2.TabStop = True
        Me.rdbItemSyubetuDetS2.Text = "マンション"
        Me.rdbItemSyubetuDetS2.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDetS3
        '
        Me.rdbItemSyubetuDetS3.AutoSize = True
        Me.rdbItemSyubetuDetS3.Location = New System.Drawing.Point(247, 19)
        Me.rdbItemSyubetuDetS3.Name = "rdbItemSyubetuDetS3"
        Me.rdbItemSyubetuDetS3.Size = New System.Drawing.Size(51, 17)
        Me.rdbItemSyubetuDetS3.TabIndex = 3
        Me.rdbItemSyubetuDetS3.TabStop = True
        Me.rdbItemSyubetuDetS3.Text = "土地"
        Me.rdbItemSyubetuDetS3.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDetS5
        '
        Me.rdbItemSyubetuDetS5.AutoSize = True
        Me.rdbItemSyubetuDetS5.Location = New System.Drawing.Point(481, 19)
        Me.rdbItemSyubetuDetS5.Name = "rdbItemSyubetuDetS5"
        Me.rdbItemSyubetuDetS5.Size = New System.Drawing.Size(77, 17)
        Me.rdbItemSyubetuDetS5.TabIndex = 5
        Me.rdbItemSyubetuDetS5.TabStop = True
        Me.rdbItemSyubetuDetS5.Text = "建物一部"
        Me.rdbItemSyubetuDetS5.UseVisualStyleBackColor = True
        '
        'rdbItemSyubetuDetS4
        '
        Me.rdbItemSyubetuDetS4.AutoSize = True
        Me.rdbItemSyubetuDetS4.Location = New System.Drawing.Point(364, 19)
        Me.rdbItemSyubetuDetS4.Name = "rdbItemSyubetuDetS4"
    End Sub
End Class
