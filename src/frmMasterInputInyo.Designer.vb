<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMasterInputInyo
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.lblColumn = New AsysExtendControl.AecLabel()
        Me.cbColumn = New AsysExtendControl.AecComboBox()
        Me.txtInyoID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.lblPrintSide = New AsysExtendControl.AecLabel()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbUraAddName = New AsysExtendControl.AecRadioButton()
        Me.rbOmoteAddName = New AsysExtendControl.AecRadioButton()
        Me.txtAddName = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnMenu.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblMasterName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(553, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lblMasterName.DBColumn = Nothing
        Me.lblMasterName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMasterName.ForeColor = System.Drawing.Color.White
        Me.lblMasterName.Location = New System.Drawing.Point(28, 28)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(68, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "引用マスタ"
        Me.lblMasterName.ToolTipText = Nothing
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
        Me.btnSave.Location = New System.Drawing.Point(481, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.DBColumn = Nothing
        Me.lblColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblColumn.Location = New System.Drawing.Point(33, 95)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(32, 18)
        Me.lblColumn.TabIndex = 1
        Me.lblColumn.Text = "項目"
        Me.lblColumn.ToolTipText = Nothing
        '
        'cbColumn
        '
        Me.cbColumn.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn.BorderWidth = 1
        Me.cbColumn.ColumnName = "項目"
        Me.cbColumn.DBColumn = "sType"
        Me.cbColumn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn.FormattingEnabled = True
        Me.cbColumn.InitValue = Nothing
        Me.cbColumn.Location = New System.Drawing.Point(83, 92)
        Me.cbColumn.Name = "cbColumn"
        Me.cbColumn.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbColumn.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn.TabIndex = 2
        Me.cbColumn.ToolTipText = Nothing
        '
        'txtInyoID
        '
        Me.txtInyoID.BackColor = System.Drawing.Color.White
        Me.txtInyoID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInyoID.ColumnName = Nothing
        Me.txtInyoID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtInyoID.DBColumn = "lID"
        Me.txtInyoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtInyoID.InitValue = "0"
        Me.txtInyoID.Location = New System.Drawing.Point(83, 201)
        Me.txtInyoID.Name = "txtInyoID"
        Me.txtInyoID.NotInitialize = False
        Me.txtInyoID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtInyoID.Size = New System.Drawing.Size(50, 25)
        Me.txtInyoID.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtInyoID.TabIndex = 8
        Me.txtInyoID.ToolTipText = Nothing
        Me.txtInyoID.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(43, 203)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 7
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        Me.lblID.Visible = False
        '
        'lblPrintSide
        '
        Me.lblPrintSide.AutoSize = True
        Me.lblPrintSide.DBColumn = Nothing
        Me.lblPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintSide.Location = New System.Drawing.Point(21, 165)
        Me.lblPrintSide.Name = "lblPrintSide"
        Me.lblPrintSide.Size = New System.Drawing.Size(44, 18)
        Me.lblPrintSide.TabIndex = 5
        Me.lblPrintSide.Text = "編集面"
        Me.lblPrintSide.ToolTipText = Nothing
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbUraAddName)
        Me.gbPrintSide.Controls.Add(Me.rbOmoteAddName)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(83, 149)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(134, 40)
        Me.gbPrintSide.TabIndex = 6
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.ToolTipText = Nothing
        '
        'rbUraAddName
        '
        Me.rbUraAddName.AutoSize = True
        Me.rbUraAddName.DBColumn = "lPrintSide"
        Me.rbUraAddName.DBValue = "1"
        Me.rbUraAddName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbUraAddName.InitValue = False
        Me.rbUraAddName.Location = New System.Drawing.Point(74, 14)
        Me.rbUraAddName.Name = "rbUraAddName"
        Me.rbUraAddName.NotInitialize = False
        Me.rbUraAddName.Size = New System.Drawing.Size(50, 22)
        Me.rbUraAddName.TabIndex = 1
        Me.rbUraAddName.Text = "うら"
        Me.rbUraAddName.ToolTipText = Nothing
        Me.rbUraAddName.UseVisualStyleBackColor = True
        '
        'rbOmoteAddName
        '
        Me.rbOmoteAddName.AutoSize = True
        Me.rbOmoteAddName.Checked = True
        Me.rbOmoteAddName.DBColumn = "lPrintSide"
        Me.rbOmoteAddName.DBValue = "0"
        Me.rbOmoteAddName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOmoteAddName.InitValue = True
        Me.rbOmoteAddName.Location = New System.Drawing.Point(6, 14)
        Me.rbOmoteAddName.Name = "rbOmoteAddName"
        Me.rbOmoteAddName.NotInitialize = False
        Me.rbOmoteAddName.Size = New System.Drawing.Size(62, 22)
        Me.rbOmoteAddName.TabIndex = 0
        Me.rbOmoteAddName.TabStop = True
        Me.rbOmoteAddName.Text = "おもて"
        Me.rbOmoteAddName.ToolTipText = Nothing
        Me.rbOmoteAddName.UseVisualStyleBackColor = True
        '
        'txtAddName
        '
        Me.txtAddName.BackColor = System.Drawing.Color.White
        Me.txtAddName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddName.ColumnName = "名称"
        Me.txtAddName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtAddName.DBColumn = "sData"
        Me.txtAddName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtAddName.InitValue = Nothing
        Me.txtAddName.Location = New System.Drawing.Point(83, 124)
        Me.txtAddName.Name = "txtAddName"
        Me.txtAddName.NotInitialize = False
        Me.txtAddName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        Me.txtAddName.Size = New System.Drawing.Size(443, 25)
        Me.txtAddName.String_Type = AsysExtendControl.AecTextBox.emStringType.HalfString
        Me.txtAddName.TabIndex = 4
        Me.txtAddName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(33, 126)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "名称"
        Me.lblName.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 241)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(553, 48)
        Me.pnFooter.TabIndex = 9
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(495, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMasterInputInyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(553, 289)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lblColumn)
        Me.Controls.Add(Me.cbColumn)
        Me.Controls.Add(Me.txtInyoID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblPrintSide)
        Me.Controls.Add(Me.gbPrintSide)
        Me.Controls.Add(Me.txtAddName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputInyo"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintSide.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents lblColumn As AsysExtendControl.AecLabel
    Friend WithEvents cbColumn As AsysExtendControl.AecComboBox
    Friend WithEvents txtInyoID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents lblPrintSide As AsysExtendControl.AecLabel
    Friend WithEvents gbPrintSide As AsysExtendControl.AecGroupBox
    Friend WithEvents rbUraAddName As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOmoteAddName As AsysExtendControl.AecRadioButton
    Friend WithEvents txtAddName As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
End Class
