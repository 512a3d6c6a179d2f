Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        Me.cbGaiji1.ToolTipText = Nothing
        Me.lblGaiji1.AutoSize = True
        Me.lblGaiji1.DBColumn = Nothing
        Me.lblGaiji1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji1.Location = New System.Drawing.Point(13, 20)
        Me.lblGaiji1.Name = "lblGaiji1"
        Me.lblGaiji1.Size = New System.Drawing.Size(44, 18)
        Me.lblGaiji1.TabIndex = 0
        Me.lblGaiji1.Text = "外字１"
        Me.lblGaiji1.ToolTipText = Nothing
        Me.txtGaijiStr1.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr1.ColumnName = ""
        Me.txtGaijiStr1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtGaijiStr1.DBColumn = ""
        Me.txtGaijiStr1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr1.InitValue = Nothing
        Me.txtGaijiStr1.Location = New System.Drawing.Point(68, 45)
        Me.txtGaijiStr1.Name = "txtGaijiStr1"
        Me.txtGaijiStr1.NotInitialize = False
        Me.txtGaijiStr1.ReadOnly = True
        Me.txtGaijiStr1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtGaijiStr1.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr1.String_Type = AsysExtendControl.AecTextBox.emStringType.HANKAKU_KANA_KANJI
        Me.txtGaijiStr1.TabIndex = 2
        Me.txtGaijiStr1.ToolTipText = Nothing
        '
        'pnHead
        '
        Me.pnHead.Controls.Add(Me.gbPrintSide)
        Me.pnHead.Controls.Add(Me.gbPrintType)
        Me.pnHead.Controls.Add(Me.txtDataNo)
        Me.pnHead.Controls.Add(Me.lblMoskmID)
        Me.pnHead.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnHead.Location = New System.Drawing.Point(17, 66)
        Me.pnHead.Name = "pnHead"
        Me.pnHead.Size = New System.Drawing.Size(724, 50)
        Me.pnHead.TabIndex = 1
        Me.pnHead.ToolTipText = Nothing
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbUra)
        Me.gbPrintSide.Controls.Add(Me.rbOmote)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(302, -2)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(150, 50)
        Me.gbPrintSide.TabIndex = 3
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.Text = "編集面"
        Me.gbPrintSide.ToolTipText = Nothing
        '
        'rbUra
        '
        Me.rbUra.DBColumn = ""
        Me.rbUra.DBValue = Nothing
        Me.rbUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbUra.InitValue = False
        Me.rbUra.Location = New System.Drawing.Point(87, 18)
        Me.rbUra.Name = "rbUra"
        Me.rbUra.NotInitialize = True
        Me.rbUra.Size = New System.Drawing.Size(60, 28)
        Me.rbUra.TabIndex = 1
        Me.rbUra.Text = "うら"
        Me.rbUra.ToolTipText = Nothing
        Me.rbUra.UseVisualStyleBackColor = True
        '
        'rbOmote
        '
        Me.rbOmote.Checked = True
        Me.rbOmote.DBColumn = ""
        Me.rbOmote.DBValue = Nothing
        Me.rbOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOmote.InitValue = True
        Me.rbOmote.Location = New System.Drawing.Point(8, 18)
        Me.rbOmote.Name = "rbOmote"
        Me.rbOmote.NotInitialize = True
        Me.rbOmote.Size = New System.Drawing.Size(75, 28)
        Me.rbOmote.TabIndex = 0
        Me.rbOmote.TabStop = True
        Me.rbOmote.Text = "おもて"
        Me.rbOmote.ToolTipText = Nothing
        Me.rbOmote.UseVisualStyleBackColor = True
        '
        'gbPrintType
        '
        Me.gbPrintType.Controls.Add(Me.rbRyomen)
        Me.gbPrintType.Controls.Add(Me.rbKatamen)
        Me.gbPrintType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintType.Location = New System.Drawing.Point(158, -2)
        Me.gbPrintType.Name = "gbPrintType"
        Me.gbPrintType.Size = New System.Drawing.Size(140, 50)
        Me.gbPrintType.TabIndex = 2
        Me.gbPrintType.TabStop = False
        Me.gbPrintType.Text = "名刺種別"
        Me.gbPrintType.ToolTipText = Nothing
        '
        'rbRyomen
        '
        Me.rbRyomen.DBColumn = ""
        Me.rbRyomen.DBValue = ""
        Me.rbRyomen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbRyomen.InitValue = False
        Me.rbRyomen.Location = New System.Drawing.Point(72, 18)
        Me.rbRyomen.Name = "rbRyomen"
        Me.rbRyomen.NotInitialize = True
        Me.rbRyomen.Size = New System.Drawing.Size(50, 28)
        Me.rbRyomen.TabIndex = 1
        Me.rbRyomen.Text = "両面"
        Me.rbRyomen.ToolTipText = Nothing
        Me.rbRyomen.UseVisualStyleBackColor = True
        '
        'rbKatamen
        '
        Me.rbKatamen.Checked = True
        Me.rbKatamen.DBColumn = ""
        Me.rbKatamen.DBValue = ""
        Me.rbKatamen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbKatamen.InitValue = True
        Me.rbKatamen.Location = New System.Drawing.Point(8, 18)
        Me.rbKatamen.Name = "rbKatamen"
        Me.rbKatamen.NotInitialize = True
        Me.rbKatamen.Size = New System.Drawing.Size(50, 28)
        Me.rbKatamen.TabIndex = 0
        Me.rbKatamen.TabStop = True
        Me.rbKatamen.Text = "片面"
        Me.rbKatamen.ToolTipText = Nothing
        Me.rbKatamen.UseVisualStyleBackColor = True
        '
        'txtDataNo
        '
        Me.txtDataNo.BackColor = System.Drawing.Color.White
        Me.txtDataNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataNo.ColumnName = ""
        Me.txtDataNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDataNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtDataNo.DBColumn = "lMoskmID"
        Me.txtDataNo.Enabled = False
        Me.txtDataNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDataNo.InitValue = Nothing
        Me.txtDataNo.Location = New System.Drawing.Point(70, 13)
        Me.txtDataNo.Name = "txtDataNo"
        Me.txtDataNo.NotInitialize = True
        Me.txtDataNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtDataNo.Size = New System.Drawing.Size(80, 25)
        Me.txtDataNo.String_Type = AsysExtendControl.AecTextBox.emStringType.NUMBER
        Me.txtDataNo.TabIndex = 1
        Me.txtDataNo.ToolTipText = Nothing
        '
        'lblMoskmID
        '
        Me.lblMoskmID.AutoSize = True
        Me.lblMoskmID.DBColumn = "lMoskmID"
        Me.lblMoskmID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmID.Location = New System.Drawing.Point(4, 15)
        Me.lblMoskmID.Name = "lblMoskmID"
        Me.lblMoskmID.Size = New System.Drawing.Size(60, 18)
        Me.lblMoskmID.TabIndex = 0
        Me.lblMoskmID.Text = "データNo"
        Me.lblMoskmID.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 747)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(756, 48)
        Me.pnFooter.TabIndex = 3
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(688, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnHeader
        '
        Me.pnHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnHeader.Controls.Add(Me.btnPBS)
        Me.pnHeader.Controls.Add(Me.tsSave)
        Me.pnHeader.Controls.Add(Me.btnSave)
        Me.pnHeader.Controls.Add(Me.btnClear)
        Me.pnHeader.Controls.Add(Me.btnPreview)
        Me.pnHeader.Controls.Add(Me.btnOutput)
        Me.pnHeader.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnHeader.Name = "pnHeader"
        Me.pnHeader.Size = New System.Drawing.Size(756, 65)
        Me.pnHeader.TabIndex = 0
        Me.pnHeader.ToolTipText = Nothing
        '
        'btnPBS
        '
        Me.btnPBS.BackColor = System.Drawing.Color.Transparent
        Me.btnPBS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnPBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPBS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPBS.ForeColor = System.Drawing.Color.White
        Me.btnPBS.Image = My.Resources.Resources.icon_web
        Me.btnPBS.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPBS.Location = New System.Drawing.Point(422, 2)
        Me.btnPBS.Name = "btnPBS"
        Me.btnPBS.Size = New System.Drawing.Size(78, 56)
        Me.btnPBS.TabIndex = 5
        Me.btnPBS.Text = "連携データ"
        Me.btnPBS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPBS.ToolTipText = Nothing
        Me.btnPBS.UseVisualStyleBackColor = False
        Me.btnPBS.Visible = False
        '
        'tsSave
        '
        Me.tsSave.AllowMerge = False
        Me.tsSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsSave.AutoSize = False
        Me.tsSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.tsSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tsSave.CanOverflow = False
        Me.tsSave.Dock = System.Windows.Forms.DockStyle.None
        Me.tsSave.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSave.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsSave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbSave})
        Me.tsSave.Location = New System.Drawing.Point(556, 0)
        Me.tsSave.Name = "tsSave"
        Me.tsSave.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsSave.ShowItemToolTips = False
        Me.tsSave.Size = New System.Drawing.Size(31, 70)
        Me.tsSave.TabIndex = 2
        '
        'tsddbSave
        '
        Me.tsddbSave.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tsddbSave.AutoSize = False
        Me.tsddbSave.AutoToolTip = False
        Me.tsddbSave.BackgroundImage = My.Resources.Resources.icon_arrow_down
        Me.tsddbSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tsddbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSaveOtherData})
        Me.tsddbSave.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tsddbSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsddbSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbSave.Name = "tsddbSave"
        Me.tsddbSave.ShowDropDownArrow = False
        Me.tsddbSave.Size = New System.Drawing.Size(29, 72)
        '
        'tsmiSaveOtherData
        '
        Me.tsmiSaveOtherData.Image = My.Resources.Resources.icon_save
        Me.tsmiSaveOtherData.Name = "tsmiSaveOtherData"
        Me.tsmiSaveOtherData.Size = New System.Drawing.Size(162, 22)
        Me.tsmiSaveOtherData.Text = "別データとして保存"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(497, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Image = My.Resources.Resources.icon_delete
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClear.Location = New System.Drawing.Point(13, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(65, 56)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "クリア"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClear.ToolTipText = Nothing
        Me.btnClear.UseVisualStyleBackColor = False
        Me.btnClear.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.BackColor = System.Drawing.Color.Transparent
        Me.btnPreview.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPreview.ForeColor = System.Drawing.Color.White
        Me.btnPreview.Image = My.Resources.Resources.icon_preview
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.Location = New System.Drawing.Point(587, 2)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(78, 56)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = "プレビュー"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPreview.ToolTipText = Nothing
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnOutput
        '
        Me.btnOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOutput.BackColor = System.Drawing.Color.Transparent
        Me.btnOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOutput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutput.ForeColor = System.Drawing.Color.White
        Me.btnOutput.Image = My.Resources.Resources.icon_print
        Me.btnOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutput.Location = New System.Drawing.Point(676, 2)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(60, 56)
        Me.btnOutput.TabIndex = 4
        Me.btnOutput.Text = "出力"
        Me.btnOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutput.ToolTipText = Nothing
        Me.btnOutput.UseVisualStyleBackColor = False
        '
        'cmsMenu
        '
        Me.cmsMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.マスタ設定ToolStripMenuItem})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(126, 26)
        '
        'マスタ設定ToolStripMenuItem
        '
        Me.マスタ設定ToolStripMenuItem.Name = "マスタ設定ToolStripMenuItem"
        Me.マスタ設定ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.マスタ設定ToolStripMenuItem.Text = "マスタ設定"
        '
        'lblDeliveryType
        '
        Me.lblDeliveryType.AutoSize = True
        Me.lblDeliveryType.DBColumn = Nothing
        Me.lblDeliveryType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDeliveryType.Location = New System.Drawing.Point(273, 273)
        Me.lblDeliveryType.Name = "lblDeliveryType"
        Me.lblDeliveryType.Size = New System.Drawing.Size(44, 18)
        Me.lblDeliveryType.TabIndex = 61
        Me.lblDeliveryType.Text = "配送先"
        Me.lblDeliveryType.ToolTipText = Nothing
        Me.lblDeliveryType.Visible = False
        '
        'cbDeliveryType
        '
        Me.cbDeliveryType.BorderColor = System.Drawing.Color.LightGray
        Me.cbDeliveryType.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbDeliveryType.BorderWidth = 1
        Me.cbDeliveryType.ColumnName = ""
        Me.cbDeliveryType.DBColumn = ""
        Me.cbDeliveryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDeliveryType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDeliveryType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbDeliveryType.FormattingEnabled = True
        Me.cbDeliveryType.InitValue = ""
        Me.cbDeliveryType.Location = New System.Drawing.Point(335, 270)
        Me.cbDeliveryType.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbDeliveryType.Name = "cbDeliveryType"
        Me.cbDeliveryType.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbDeliveryType.Size = New System.Drawing.Size(278, 26)
        Me.cbDeliveryType.TabIndex = 62
        Me.cbDeliveryType.ToolTipText = ""
        Me.cbDeliveryType.Visible = False
        '
        'frmGenkoInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(755, 795)
        Me.ContextMenuStrip = Me.cmsMenu
        Me.Controls.Add(Me.pnHeader)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnHead)
        Me.Controls.Add(Me.tcGenkoInput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenkoInput"
        Me.ShowInTaskbar = False
        Me.Text = "原稿入力"
        Me.tcGenkoInput.ResumeLayout(False)
        Me.tbMain.ResumeLayout(False)
        Me.tbMain.PerformLayout()
        Me.pnRubiMono.ResumeLayout(False)
        Me.pnRubiMono.PerformLayout()
        Me.pnRubiNormal.ResumeLayout(False)
        Me.pnRubiNormal.PerformLayout()
        Me.tbAddress.ResumeLayout(False)
        Me.tbAddress.PerformLayout()
        Me.tbImage.ResumeLayout(False)
        Me.tbImage.PerformLayout()
        Me.tbFree.ResumeLayout(False)
        Me.tbFree.PerformLayout()
        Me.tbOrder.ResumeLayout(False)
        Me.tbOrder.PerformLayout()
        Me.tbGaiji.ResumeLayout(False)
        Me.tbGaiji.PerformLayout()
        CType(Me.pcGaiji10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcGaiji1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udGaijiCharNum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnHead.ResumeLayout(False)
        Me.pnHead.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintType.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.pnHeader.ResumeLayout(False)
        Me.tsSave.ResumeLayout(False)
        Me.tsSave.PerformLayout()
        Me.cmsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
