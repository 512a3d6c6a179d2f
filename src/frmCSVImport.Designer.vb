<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCSVImport
    Inherits AsysExtendControl.AefBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tcCSVImport = New AsysExtendControl.AecTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnAllSettingHeaderCheck = New AsysExtendControl.AecButton()
        Me.btnConfigCopy = New AsysExtendControl.AecButton()
        Me.txtImportDefID = New AsysExtendControl.AecTextBox()
        Me.btnConfig = New AsysExtendControl.AecButton()
        Me.lblCSVCount = New AsysExtendControl.AecLabel()
        Me.btnPrev = New AsysExtendControl.AecButton()
        Me.btnNext = New AsysExtendControl.AecButton()
        Me.btnDeleteImportDef = New AsysExtendControl.AecButton()
        Me.btnSaveImportDef = New AsysExtendControl.AecButton()
        Me.cbImportDef = New AsysExtendControl.AecComboBox()
        Me.lblImportDef = New AsysExtendControl.AecLabel()
        Me.btnAllRelease = New AsysExtendControl.AecButton()
        Me.btnAllSetting = New AsysExtendControl.AecButton()
        Me.btnRelease = New AsysExtendControl.AecButton()
        Me.btnSetting = New AsysExtendControl.AecButton()
        Me.chkHeader1Row = New AsysExtendControl.AecCheckBox()
        Me.dgvCSVList = New AsysExtendControl.AecDataGridView()
        Me.dgvRelation = New AsysExtendControl.AecDataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtOrderTantoMei = New AsysExtendControl.AecTextBox()
        Me.txtOrderTantoSei = New AsysExtendControl.AecTextBox()
        Me.txtOrderDate = New AsysExtendControl.AecTextBox()
        Me.lblUra = New AsysExtendControl.AecLabel()
        Me.lblOmote = New AsysExtendControl.AecLabel()
        Me.lblUraPattern = New AsysExtendControl.AecLabel()
        Me.lblUraBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblUraBunrui1 = New AsysExtendControl.AecLabel()
        Me.cbPatternU = New AsysExtendControl.AecComboBox()
        Me.cbBunrui1U = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2U = New AsysExtendControl.AecComboBox()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbRyomen = New AsysExtendControl.AecRadioButton()
        Me.rbKatamen = New AsysExtendControl.AecRadioButton()
        Me.lblPrintSide = New AsysExtendControl.AecLabel()
        Me.lblOmotePattern = New AsysExtendControl.AecLabel()
        Me.lblOmoteBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblOmoteBunrui1 = New AsysExtendControl.AecLabel()
        Me.txtOrgaID = New AsysExtendControl.AecTextBox()
        Me.lblCompanyID = New AsysExtendControl.AecLabel()
        Me.cbSeisakuTanto = New AsysExtendControl.AecComboBox()
        Me.lblOrderDate = New AsysExtendControl.AecLabel()
        Me.lblOrderTanto = New AsysExtendControl.AecLabel()
        Me.txtOrderTime = New AsysExtendControl.AecTextBox()
        Me.lblSeisakuTanto = New AsysExtendControl.AecLabel()
        Me.cbPatternO = New AsysExtendControl.AecComboBox()
        Me.cbBunrui1O = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2O = New AsysExtendControl.AecComboBox()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnImport = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.chkUseBeforeSetting = New AsysExtendControl.AecCheckBox()
        Me.btnReference = New AsysExtendControl.AecButton()
        Me.lblCSVFile = New AsysExtendControl.AecLabel()
        Me.txtCSVFilePath = New AsysExtendControl.AecTextBox()
        Me.tcCSVImport.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvCSVList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRelation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcCSVImport
        '
        Me.tcCSVImport.Controls.Add(Me.TabPage1)
        Me.tcCSVImport.Controls.Add(Me.TabPage2)
        Me.tcCSVImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.tcCSVImport.Location = New System.Drawing.Point(29, 114)
        Me.tcCSVImport.Name = "tcCSVImport"
        Me.tcCSVImport.SelectedIndex = 0
        Me.tcCSVImport.Size = New System.Drawing.Size(1010, 590)
        Me.tcCSVImport.TabIndex = 0
        Me.tcCSVImport.ToolTipText = Nothing
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnAllSettingHeaderCheck)
        Me.TabPage1.Controls.Add(Me.btnConfigCopy)
        Me.TabPage1.Controls.Add(Me.txtImportDefID)
        Me.TabPage1.Controls.Add(Me.btnConfig)
        Me.TabPage1.Controls.Add(Me.lblCSVCount)
        Me.TabPage1.Controls.Add(Me.btnPrev)
        Me.TabPage1.Controls.Add(Me.btnNext)
        Me.TabPage1.Controls.Add(Me.btnDeleteImportDef)
        Me.TabPage1.Controls.Add(Me.btnSaveImportDef)
        Me.TabPage1.Controls.Add(Me.cbImportDef)
        Me.TabPage1.Controls.Add(Me.lblImportDef)
        Me.TabPage1.Controls.Add(Me.btnAllRelease)
        Me.TabPage1.Controls.Add(Me.btnAllSetting)
        Me.TabPage1.Controls.Add(Me.btnRelease)
        Me.TabPage1.Controls.Add(Me.btnSetting)
        Me.TabPage1.Controls.Add(Me.chkHeader1Row)
        Me.TabPage1.Controls.Add(Me.dgvCSVList)
        Me.TabPage1.Controls.Add(Me.dgvRelation)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1002, 559)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "項目設定"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnAllSettingHeaderCheck
        '
        Me.btnAllSettingHeaderCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllSettingHeaderCheck.Location = New System.Drawing.Point(620, 423)
        Me.btnAllSettingHeaderCheck.Name = "btnAllSettingHeaderCheck"
        Me.btnAllSettingHeaderCheck.Size = New System.Drawing.Size(70, 65)
        Me.btnAllSettingHeaderCheck.TabIndex = 17
        Me.btnAllSettingHeaderCheck.Text = "<<" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ヘッダー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェック"
        Me.btnAllSettingHeaderCheck.ToolTipText = Nothing
        Me.btnAllSettingHeaderCheck.UseVisualStyleBackColor = True
        '
        'btnConfigCopy
        '
        Me.btnConfigCopy.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnConfigCopy.Location = New System.Drawing.Point(249, 523)
        Me.btnConfigCopy.Name = "btnConfigCopy"
        Me.btnConfigCopy.Size = New System.Drawing.Size(188, 23)
        Me.btnConfigCopy.TabIndex = 16
        Me.btnConfigCopy.Text = "変換設定コピー（テスト用）"
        Me.btnConfigCopy.ToolTipText = Nothing
        Me.btnConfigCopy.UseVisualStyleBackColor = True
        Me.btnConfigCopy.Visible = False
        '
        'txtImportDefID
        '
        Me.txtImportDefID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImportDefID.ColumnName = ""
        Me.txtImportDefID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImportDefID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtImportDefID.DBColumn = "lID"
        Me.txtImportDefID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImportDefID.InitValue = Nothing
        Me.txtImportDefID.Location = New System.Drawing.Point(533, 16)
        Me.txtImportDefID.Name = "txtImportDefID"
        Me.txtImportDefID.NotInitialize = False
        Me.txtImportDefID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtImportDefID.Size = New System.Drawing.Size(50, 25)
        Me.txtImportDefID.String_Type = AsysExtendControl.AecTextBox.emStringType.eNone
        Me.txtImportDefID.TabIndex = 4
        Me.txtImportDefID.ToolTipText = Nothing
        Me.txtImportDefID.Visible = False
        '
        'btnConfig
        '
        Me.btnConfig.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnConfig.Location = New System.Drawing.Point(544, 522)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(70, 23)
        Me.btnConfig.TabIndex = 12
        Me.btnConfig.Text = "変換設定"
        Me.btnConfig.ToolTipText = Nothing
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'lblCSVCount
        '
        Me.lblCSVCount.AutoSize = True
        Me.lblCSVCount.DBColumn = Nothing
        Me.lblCSVCount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCSVCount.Location = New System.Drawing.Point(700, 527)
        Me.lblCSVCount.Name = "lblCSVCount"
        Me.lblCSVCount.Size = New System.Drawing.Size(35, 18)
        Me.lblCSVCount.TabIndex = 13
        Me.lblCSVCount.Text = "0 / 0"
        Me.lblCSVCount.ToolTipText = Nothing
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPrev.Location = New System.Drawing.Point(930, 523)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(25, 23)
        Me.btnPrev.TabIndex = 14
        Me.btnPrev.Text = "<"
        Me.btnPrev.ToolTipText = Nothing
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNext.Location = New System.Drawing.Point(961, 523)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(25, 23)
        Me.btnNext.TabIndex = 15
        Me.btnNext.Text = ">"
        Me.btnNext.ToolTipText = Nothing
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnDeleteImportDef
        '
        Me.btnDeleteImportDef.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDeleteImportDef.Location = New System.Drawing.Point(475, 16)
        Me.btnDeleteImportDef.Name = "btnDeleteImportDef"
        Me.btnDeleteImportDef.Size = New System.Drawing.Size(52, 23)
        Me.btnDeleteImportDef.TabIndex = 3
        Me.btnDeleteImportDef.Text = "削除"
        Me.btnDeleteImportDef.ToolTipText = Nothing
        Me.btnDeleteImportDef.UseVisualStyleBackColor = True
        '
        'btnSaveImportDef
        '
        Me.btnSaveImportDef.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSaveImportDef.Location = New System.Drawing.Point(417, 15)
        Me.btnSaveImportDef.Name = "btnSaveImportDef"
        Me.btnSaveImportDef.Size = New System.Drawing.Size(52, 23)
        Me.btnSaveImportDef.TabIndex = 2
        Me.btnSaveImportDef.Text = "保存"
        Me.btnSaveImportDef.ToolTipText = Nothing
        Me.btnSaveImportDef.UseVisualStyleBackColor = True
        '
        'cbImportDef
        '
        Me.cbImportDef.BorderColor = System.Drawing.Color.LightGray
        Me.cbImportDef.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbImportDef.BorderWidth = 1
        Me.cbImportDef.ColumnName = ""
        Me.cbImportDef.DBColumn = "lImportDef"
        Me.cbImportDef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbImportDef.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbImportDef.FormattingEnabled = True
        Me.cbImportDef.InitValue = Nothing
        Me.cbImportDef.Location = New System.Drawing.Point(111, 14)
        Me.cbImportDef.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbImportDef.Name = "cbImportDef"
        Me.cbImportDef.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbImportDef.Size = New System.Drawing.Size(300, 26)
        Me.cbImportDef.TabIndex = 1
        Me.cbImportDef.ToolTipText = Nothing
        '
        'lblImportDef
        '
        Me.lblImportDef.AutoSize = True
        Me.lblImportDef.DBColumn = Nothing
        Me.lblImportDef.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImportDef.Location = New System.Drawing.Point(13, 17)
        Me.lblImportDef.Name = "lblImportDef"
        Me.lblImportDef.Size = New System.Drawing.Size(92, 18)
        Me.lblImportDef.TabIndex = 0
        Me.lblImportDef.Text = "インポート定義"
        Me.lblImportDef.ToolTipText = Nothing
        '
        'btnAllRelease
        '
        Me.btnAllRelease.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllRelease.Location = New System.Drawing.Point(620, 339)
        Me.btnAllRelease.Name = "btnAllRelease"
        Me.btnAllRelease.Size = New System.Drawing.Size(70, 45)
        Me.btnAllRelease.TabIndex = 9
        Me.btnAllRelease.Text = ">>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全解除"
        Me.btnAllRelease.ToolTipText = Nothing
        Me.btnAllRelease.UseVisualStyleBackColor = True
        '
        'btnAllSetting
        '
        Me.btnAllSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllSetting.Location = New System.Drawing.Point(620, 289)
        Me.btnAllSetting.Name = "btnAllSetting"
        Me.btnAllSetting.Size = New System.Drawing.Size(70, 45)
        Me.btnAllSetting.TabIndex = 8
        Me.btnAllSetting.Text = "<<" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全設定"
        Me.btnAllSetting.ToolTipText = Nothing
        Me.btnAllSetting.UseVisualStyleBackColor = True
        '
        'btnRelease
        '
        Me.btnRelease.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRelease.Location = New System.Drawing.Point(620, 172)
        Me.btnRelease.Name = "btnRelease"
        Me.btnRelease.Size = New System.Drawing.Size(70, 23)
        Me.btnRelease.TabIndex = 7
        Me.btnRelease.Text = "> 解除"
        Me.btnRelease.ToolTipText = Nothing
        Me.btnRelease.UseVisualStyleBackColor = True
        '
        'btnSetting
        '
        Me.btnSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSetting.Location = New System.Drawing.Point(620, 143)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(70, 23)
        Me.btnSetting.TabIndex = 6
        Me.btnSetting.Text = "< 設定"
        Me.btnSetting.ToolTipText = Nothing
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'chkHeader1Row
        '
        Me.chkHeader1Row.AutoSize = True
        Me.chkHeader1Row.DBColumn = "b1RowHeader"
        Me.chkHeader1Row.DBValue = Nothing
        Me.chkHeader1Row.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkHeader1Row.InitValue = False
        Me.chkHeader1Row.Location = New System.Drawing.Point(16, 524)
        Me.chkHeader1Row.Name = "chkHeader1Row"
        Me.chkHeader1Row.Size = New System.Drawing.Size(183, 22)
        Me.chkHeader1Row.TabIndex = 11
        Me.chkHeader1Row.Text = "１行目をヘッダーとして扱う"
        Me.chkHeader1Row.ToolTipText = Nothing
        Me.chkHeader1Row.UseVisualStyleBackColor = True
        '
        'dgvCSVList
        '
        Me.dgvCSVList.AllowUserToAddRows = False
        Me.dgvCSVList.AllowUserToResizeRows = False
        Me.dgvCSVList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvCSVList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCSVList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCSVList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvCSVList.Location = New System.Drawing.Point(696, 55)
        Me.dgvCSVList.MultiSelect = False
        Me.dgvCSVList.Name = "dgvCSVList"
        Me.dgvCSVList.RowTemplate.Height = 21
        Me.dgvCSVList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCSVList.Size = New System.Drawing.Size(290, 463)
        Me.dgvCSVList.TabIndex = 10
        Me.dgvCSVList.ToolTipText = Nothing
        '
        'dgvRelation
        '
        Me.dgvRelation.AllowUserToAddRows = False
        Me.dgvRelation.AllowUserToResizeRows = False
        Me.dgvRelation.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRelation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRelation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRelation.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvRelation.Location = New System.Drawing.Point(16, 55)
        Me.dgvRelation.MultiSelect = False
        Me.dgvRelation.Name = "dgvRelation"
        Me.dgvRelation.RowTemplate.Height = 21
        Me.dgvRelation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRelation.Size = New System.Drawing.Size(598, 463)
        Me.dgvRelation.TabIndex = 5
        Me.dgvRelation.ToolTipText = Nothing
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtOrderTantoMei)
        Me.TabPage2.Controls.Add(Me.txtOrderTantoSei)
        Me.TabPage2.Controls.Add(Me.txtOrderDate)
        Me.TabPage2.Controls.Add(Me.lblUra)
        Me.TabPage2.Controls.Add(Me.lblOmote)
        Me.TabPage2.Controls.Add(Me.lblUraPattern)
        Me.TabPage2.Controls.Add(Me.lblUraBunrui2)
        Me.TabPage2.Controls.Add(Me.lblUraBunrui1)
        Me.TabPage2.Controls.Add(Me.cbPatternU)
        Me.TabPage2.Controls.Add(Me.cbBunrui1U)
        Me.TabPage2.Controls.Add(Me.cbBunrui2U)
        Me.TabPage2.Controls.Add(Me.gbPrintSide)
        Me.TabPage2.Controls.Add(Me.lblPrintSide)
        Me.TabPage2.Controls.Add(Me.lblOmotePattern)
        Me.TabPage2.Controls.Add(Me.lblOmoteBunrui2)
        Me.TabPage2.Controls.Add(Me.lblOmoteBunrui1)
        Me.TabPage2.Controls.Add(Me.txtOrgaID)
        Me.TabPage2.Controls.Add(Me.lblCompanyID)
        Me.TabPage2.Controls.Add(Me.cbSeisakuTanto)
        Me.TabPage2.Controls.Add(Me.lblOrderDate)
        Me.TabPage2.Controls.Add(Me.lblOrderTanto)
        Me.TabPage2.Controls.Add(Me.txtOrderTime)
        Me.TabPage2.Controls.Add(Me.lblSeisakuTanto)
        Me.TabPage2.Controls.Add(Me.cbPatternO)
        Me.TabPage2.Controls.Add(Me.cbBunrui1O)
        Me.TabPage2.Controls.Add(Me.cbBunrui2O)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1002, 559)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "取込基本設定"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtOrderTantoMei
        '
        Me.txtOrderTantoMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTantoMei.ColumnName = ""
        Me.txtOrderTantoMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTantoMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtOrderTantoMei.DBColumn = "sMoskmNameMei"
        Me.txtOrderTantoMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTantoMei.InitValue = Nothing
        Me.txtOrderTantoMei.Location = New System.Drawing.Point(356, 125)
        Me.txtOrderTantoMei.Name = "txtOrderTantoMei"
        Me.txtOrderTantoMei.NotInitialize = False
        Me.txtOrderTantoMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtOrderTantoMei.Size = New System.Drawing.Size(200, 25)
        Me.txtOrderTantoMei.String_Type = AsysExtendControl.AecTextBox.emStringType.eNone
        Me.txtOrderTantoMei.TabIndex = 71
        Me.txtOrderTantoMei.ToolTipText = Nothing
        '
        'txtOrderTantoSei
        '
        Me.txtOrderTantoSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTantoSei.ColumnName = ""
        Me.txtOrderTantoSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTantoSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtOrderTantoSei.DBColumn = "sMoskmNameSei"
        Me.txtOrderTantoSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTantoSei.InitValue = Nothing
        Me.txtOrderTantoSei.Location = New System.Drawing.Point(150, 125)
        Me.txtOrderTantoSei.Name = "txtOrderTantoSei"
        Me.txtOrderTantoSei.NotInitialize = False
        Me.txtOrderTantoSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtOrderTantoSei.Size = New System.Drawing.Size(200, 25)
        Me.txtOrderTantoSei.String_Type = AsysExtendControl.AecTextBox.emStringType.eNone
        Me.txtOrderTantoSei.TabIndex = 70
        Me.txtOrderTantoSei.ToolTipText = Nothing
        '
        'txtOrderDate
        '
        Me.txtOrderDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderDate.ColumnName = ""
        Me.txtOrderDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderDate.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.YYYYMMDD
        Me.txtOrderDate.DBColumn = ""
        Me.txtOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderDate.InitValue = Nothing
        Me.txtOrderDate.Location = New System.Drawing.Point(150, 59)
        Me.txtOrderDate.Name = "txtOrderDate"
        Me.txtOrderDate.NotInitialize = False
        Me.txtOrderDate.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtOrderDate.Size = New System.Drawing.Size(80, 25)
        Me.txtOrderDate.String_Type = AsysExtendControl.AecTextBox.emStringType.eDateTime
        Me.txtOrderDate.TabIndex = 69
        Me.txtOrderDate.ToolTipText = Nothing
        '
        'lblUra
        '
        Me.lblUra.AutoSize = True
        Me.lblUra.DBColumn = Nothing
        Me.lblUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUra.Location = New System.Drawing.Point(27, 305)
        Me.lblUra.Name = "lblUra"
        Me.lblUra.Size = New System.Drawing.Size(32, 18)
        Me.lblUra.TabIndex = 38
        Me.lblUra.Text = "うら"
        Me.lblUra.ToolTipText = Nothing
        '
        'lblOmote
        '
        Me.lblOmote.AutoSize = True
        Me.lblOmote.DBColumn = Nothing
        Me.lblOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmote.Location = New System.Drawing.Point(27, 198)
        Me.lblOmote.Name = "lblOmote"
        Me.lblOmote.Size = New System.Drawing.Size(44, 18)
        Me.lblOmote.TabIndex = 37
        Me.lblOmote.Text = "おもて"
        Me.lblOmote.ToolTipText = Nothing
        '
        'lblUraPattern
        '
        Me.lblUraPattern.AutoSize = True
        Me.lblUraPattern.DBColumn = Nothing
        Me.lblUraPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUraPattern.Location = New System.Drawing.Point(75, 369)
        Me.lblUraPattern.Name = "lblUraPattern"
        Me.lblUraPattern.Size = New System.Drawing.Size(56, 18)
        Me.lblUraPattern.TabIndex = 36
        Me.lblUraPattern.Text = "パターン"
        Me.lblUraPattern.ToolTipText = Nothing
        '
        'lblUraBunrui2
        '
        Me.lblUraBunrui2.AutoSize = True
        Me.lblUraBunrui2.DBColumn = Nothing
        Me.lblUraBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUraBunrui2.Location = New System.Drawing.Point(111, 337)
        Me.lblUraBunrui2.Name = "lblUraBunrui2"
        Me.lblUraBunrui2.Size = New System.Drawing.Size(20, 18)
        Me.lblUraBunrui2.TabIndex = 35
        Me.lblUraBunrui2.Text = "２"
        Me.lblUraBunrui2.ToolTipText = Nothing
        '
        'lblUraBunrui1
        '
        Me.lblUraBunrui1.AutoSize = True
        Me.lblUraBunrui1.DBColumn = Nothing
        Me.lblUraBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUraBunrui1.Location = New System.Drawing.Point(87, 305)
        Me.lblUraBunrui1.Name = "lblUraBunrui1"
        Me.lblUraBunrui1.Size = New System.Drawing.Size(44, 18)
        Me.lblUraBunrui1.TabIndex = 34
        Me.lblUraBunrui1.Text = "分類１"
        Me.lblUraBunrui1.ToolTipText = Nothing
        '
        'cbPatternU
        '
        Me.cbPatternU.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternU.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternU.BorderWidth = 1
        Me.cbPatternU.ColumnName = "うらパターン"
        Me.cbPatternU.DBColumn = "lPatternIDUra"
        Me.cbPatternU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternU.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternU.FormattingEnabled = True
        Me.cbPatternU.InitValue = Nothing
        Me.cbPatternU.Location = New System.Drawing.Point(150, 366)
        Me.cbPatternU.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbPatternU.Name = "cbPatternU"
        Me.cbPatternU.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbPatternU.Size = New System.Drawing.Size(519, 26)
        Me.cbPatternU.TabIndex = 33
        Me.cbPatternU.ToolTipText = Nothing
        '
        'cbBunrui1U
        '
        Me.cbBunrui1U.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1U.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui1U.BorderWidth = 1
        Me.cbBunrui1U.ColumnName = "うら分類１"
        Me.cbBunrui1U.DBColumn = "lBunrui1IDUra"
        Me.cbBunrui1U.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui1U.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1U.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui1U.FormattingEnabled = True
        Me.cbBunrui1U.InitValue = Nothing
        Me.cbBunrui1U.Location = New System.Drawing.Point(150, 302)
        Me.cbBunrui1U.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbBunrui1U.Name = "cbBunrui1U"
        Me.cbBunrui1U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbBunrui1U.Size = New System.Drawing.Size(519, 26)
        Me.cbBunrui1U.TabIndex = 31
        Me.cbBunrui1U.ToolTipText = Nothing
        '
        'cbBunrui2U
        '
        Me.cbBunrui2U.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2U.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui2U.BorderWidth = 1
        Me.cbBunrui2U.ColumnName = ""
        Me.cbBunrui2U.DBColumn = "lBunrui2IDUra"
        Me.cbBunrui2U.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui2U.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2U.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui2U.FormattingEnabled = True
        Me.cbBunrui2U.InitValue = Nothing
        Me.cbBunrui2U.Location = New System.Drawing.Point(150, 334)
        Me.cbBunrui2U.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbBunrui2U.Name = "cbBunrui2U"
        Me.cbBunrui2U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbBunrui2U.Size = New System.Drawing.Size(519, 26)
        Me.cbBunrui2U.TabIndex = 32
        Me.cbBunrui2U.ToolTipText = Nothing
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbRyomen)
        Me.gbPrintSide.Controls.Add(Me.rbKatamen)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(150, 152)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(120, 34)
        Me.gbPrintSide.TabIndex = 30
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.ToolTipText = Nothing
        '
        'rbRyomen
        '
        Me.rbRyomen.AutoSize = True
        Me.rbRyomen.DBColumn = "lPrintSide"
        Me.rbRyomen.DBValue = "1"
        Me.rbRyomen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbRyomen.InitValue = False
        Me.rbRyomen.Location = New System.Drawing.Point(62, 11)
        Me.rbRyomen.Name = "rbRyomen"
        Me.rbRyomen.NotInitialize = False
        Me.rbRyomen.Size = New System.Drawing.Size(50, 22)
        Me.rbRyomen.TabIndex = 1
        Me.rbRyomen.TabStop = True
        Me.rbRyomen.Text = "両面"
        Me.rbRyomen.ToolTipText = Nothing
        Me.rbRyomen.UseVisualStyleBackColor = True
        '
        'rbKatamen
        '
        Me.rbKatamen.AutoSize = True
        Me.rbKatamen.DBColumn = "lPrintSide"
        Me.rbKatamen.DBValue = "0"
        Me.rbKatamen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbKatamen.InitValue = True
        Me.rbKatamen.Location = New System.Drawing.Point(6, 11)
        Me.rbKatamen.Name = "rbKatamen"
        Me.rbKatamen.NotInitialize = False
        Me.rbKatamen.Size = New System.Drawing.Size(50, 22)
        Me.rbKatamen.TabIndex = 0
        Me.rbKatamen.TabStop = True
        Me.rbKatamen.Text = "片面"
        Me.rbKatamen.ToolTipText = Nothing
        Me.rbKatamen.UseVisualStyleBackColor = True
        '
        'lblPrintSide
        '
        Me.lblPrintSide.AutoSize = True
        Me.lblPrintSide.DBColumn = Nothing
        Me.lblPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintSide.Location = New System.Drawing.Point(99, 165)
        Me.lblPrintSide.Name = "lblPrintSide"
        Me.lblPrintSide.Size = New System.Drawing.Size(32, 18)
        Me.lblPrintSide.TabIndex = 29
        Me.lblPrintSide.Text = "刷面"
        Me.lblPrintSide.ToolTipText = Nothing
        '
        'lblOmotePattern
        '
        Me.lblOmotePattern.AutoSize = True
        Me.lblOmotePattern.DBColumn = Nothing
        Me.lblOmotePattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmotePattern.Location = New System.Drawing.Point(75, 262)
        Me.lblOmotePattern.Name = "lblOmotePattern"
        Me.lblOmotePattern.Size = New System.Drawing.Size(56, 18)
        Me.lblOmotePattern.TabIndex = 28
        Me.lblOmotePattern.Text = "パターン"
        Me.lblOmotePattern.ToolTipText = Nothing
        '
        'lblOmoteBunrui2
        '
        Me.lblOmoteBunrui2.AutoSize = True
        Me.lblOmoteBunrui2.DBColumn = Nothing
        Me.lblOmoteBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmoteBunrui2.Location = New System.Drawing.Point(111, 230)
        Me.lblOmoteBunrui2.Name = "lblOmoteBunrui2"
        Me.lblOmoteBunrui2.Size = New System.Drawing.Size(20, 18)
        Me.lblOmoteBunrui2.TabIndex = 27
        Me.lblOmoteBunrui2.Text = "２"
        Me.lblOmoteBunrui2.ToolTipText = Nothing
        '
        'lblOmoteBunrui1
        '
        Me.lblOmoteBunrui1.AutoSize = True
        Me.lblOmoteBunrui1.DBColumn = Nothing
        Me.lblOmoteBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmoteBunrui1.Location = New System.Drawing.Point(87, 198)
        Me.lblOmoteBunrui1.Name = "lblOmoteBunrui1"
        Me.lblOmoteBunrui1.Size = New System.Drawing.Size(44, 18)
        Me.lblOmoteBunrui1.TabIndex = 26
        Me.lblOmoteBunrui1.Text = "分類１"
        Me.lblOmoteBunrui1.ToolTipText = Nothing
        '
        'txtOrgaID
        '
        Me.txtOrgaID.BackColor = System.Drawing.Color.White
        Me.txtOrgaID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrgaID.ColumnName = ""
        Me.txtOrgaID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrgaID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtOrgaID.DBColumn = "sOrgaID"
        Me.txtOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrgaID.InitValue = Nothing
        Me.txtOrgaID.Location = New System.Drawing.Point(150, 25)
        Me.txtOrgaID.Name = "txtOrgaID"
        Me.txtOrgaID.NotInitialize = False
        Me.txtOrgaID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtOrgaID.Size = New System.Drawing.Size(150, 25)
        Me.txtOrgaID.String_Type = AsysExtendControl.AecTextBox.emStringType.eAlphabetNumber
        Me.txtOrgaID.TabIndex = 14
        Me.txtOrgaID.ToolTipText = Nothing
        '
        'lblCompanyID
        '
        Me.lblCompanyID.AutoSize = True
        Me.lblCompanyID.DBColumn = Nothing
        Me.lblCompanyID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCompanyID.Location = New System.Drawing.Point(85, 27)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.Size = New System.Drawing.Size(46, 18)
        Me.lblCompanyID.TabIndex = 13
        Me.lblCompanyID.Text = "企業ID"
        Me.lblCompanyID.ToolTipText = Nothing
        '
        'cbSeisakuTanto
        '
        Me.cbSeisakuTanto.BorderColor = System.Drawing.Color.LightGray
        Me.cbSeisakuTanto.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSeisakuTanto.BorderWidth = 1
        Me.cbSeisakuTanto.ColumnName = ""
        Me.cbSeisakuTanto.DBColumn = "sSeisakuTanto"
        Me.cbSeisakuTanto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSeisakuTanto.FormattingEnabled = True
        Me.cbSeisakuTanto.InitValue = Nothing
        Me.cbSeisakuTanto.Location = New System.Drawing.Point(150, 90)
        Me.cbSeisakuTanto.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbSeisakuTanto.Name = "cbSeisakuTanto"
        Me.cbSeisakuTanto.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbSeisakuTanto.Size = New System.Drawing.Size(300, 26)
        Me.cbSeisakuTanto.TabIndex = 23
        Me.cbSeisakuTanto.ToolTipText = Nothing
        '
        'lblOrderDate
        '
        Me.lblOrderDate.AutoSize = True
        Me.lblOrderDate.DBColumn = Nothing
        Me.lblOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderDate.Location = New System.Drawing.Point(87, 62)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(44, 18)
        Me.lblOrderDate.TabIndex = 15
        Me.lblOrderDate.Text = "注文日"
        Me.lblOrderDate.ToolTipText = Nothing
        '
        'lblOrderTanto
        '
        Me.lblOrderTanto.AutoSize = True
        Me.lblOrderTanto.DBColumn = Nothing
        Me.lblOrderTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderTanto.Location = New System.Drawing.Point(63, 127)
        Me.lblOrderTanto.Name = "lblOrderTanto"
        Me.lblOrderTanto.Size = New System.Drawing.Size(68, 18)
        Me.lblOrderTanto.TabIndex = 22
        Me.lblOrderTanto.Text = "申込担当者"
        Me.lblOrderTanto.ToolTipText = Nothing
        '
        'txtOrderTime
        '
        Me.txtOrderTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTime.ColumnName = "注文日"
        Me.txtOrderTime.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTime.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtOrderTime.DBColumn = ""
        Me.txtOrderTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTime.InitValue = "00:00"
        Me.txtOrderTime.Location = New System.Drawing.Point(237, 59)
        Me.txtOrderTime.Name = "txtOrderTime"
        Me.txtOrderTime.NotInitialize = False
        Me.txtOrderTime.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eOK
        Me.txtOrderTime.Size = New System.Drawing.Size(50, 25)
        Me.txtOrderTime.String_Type = AsysExtendControl.AecTextBox.emStringType.eTime
        Me.txtOrderTime.TabIndex = 16
        Me.txtOrderTime.Text = "00:00"
        Me.txtOrderTime.ToolTipText = Nothing
        '
        'lblSeisakuTanto
        '
        Me.lblSeisakuTanto.AutoSize = True
        Me.lblSeisakuTanto.DBColumn = Nothing
        Me.lblSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeisakuTanto.Location = New System.Drawing.Point(63, 93)
        Me.lblSeisakuTanto.Name = "lblSeisakuTanto"
        Me.lblSeisakuTanto.Size = New System.Drawing.Size(68, 18)
        Me.lblSeisakuTanto.TabIndex = 21
        Me.lblSeisakuTanto.Text = "制作担当者"
        Me.lblSeisakuTanto.ToolTipText = Nothing
        '
        'cbPatternO
        '
        Me.cbPatternO.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternO.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternO.BorderWidth = 1
        Me.cbPatternO.ColumnName = "おもてパターン"
        Me.cbPatternO.DBColumn = "lPatternID"
        Me.cbPatternO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternO.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternO.FormattingEnabled = True
        Me.cbPatternO.InitValue = Nothing
        Me.cbPatternO.Location = New System.Drawing.Point(150, 259)
        Me.cbPatternO.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbPatternO.Name = "cbPatternO"
        Me.cbPatternO.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eNG
        Me.cbPatternO.Size = New System.Drawing.Size(519, 26)
        Me.cbPatternO.TabIndex = 20
        Me.cbPatternO.ToolTipText = Nothing
        '
        'cbBunrui1O
        '
        Me.cbBunrui1O.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1O.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui1O.BorderWidth = 1
        Me.cbBunrui1O.ColumnName = "おもて分類１"
        Me.cbBunrui1O.DBColumn = "lBunrui1ID"
        Me.cbBunrui1O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui1O.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1O.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui1O.FormattingEnabled = True
        Me.cbBunrui1O.InitValue = Nothing
        Me.cbBunrui1O.Location = New System.Drawing.Point(150, 195)
        Me.cbBunrui1O.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbBunrui1O.Name = "cbBunrui1O"
        Me.cbBunrui1O.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eNG
        Me.cbBunrui1O.Size = New System.Drawing.Size(519, 26)
        Me.cbBunrui1O.TabIndex = 18
        Me.cbBunrui1O.ToolTipText = Nothing
        '
        'cbBunrui2O
        '
        Me.cbBunrui2O.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2O.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui2O.BorderWidth = 1
        Me.cbBunrui2O.ColumnName = ""
        Me.cbBunrui2O.DBColumn = "lBunrui2ID"
        Me.cbBunrui2O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui2O.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2O.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui2O.FormattingEnabled = True
        Me.cbBunrui2O.InitValue = Nothing
        Me.cbBunrui2O.Location = New System.Drawing.Point(150, 227)
        Me.cbBunrui2O.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.eNo
        Me.cbBunrui2O.Name = "cbBunrui2O"
        Me.cbBunrui2O.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        Me.cbBunrui2O.Size = New System.Drawing.Size(519, 26)
        Me.cbBunrui2O.TabIndex = 19
        Me.cbBunrui2O.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnImport)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(1068, 73)
        Me.pnMenu.TabIndex = 2
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackColor = System.Drawing.Color.Transparent
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnImport.ForeColor = System.Drawing.Color.White
        Me.btnImport.Image = My.Resources.Resources.icon_csv
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImport.Location = New System.Drawing.Point(976, 7)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(80, 56)
        Me.btnImport.TabIndex = 0
        Me.btnImport.Text = "インポート"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImport.ToolTipText = Nothing
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 708)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(1068, 48)
        Me.pnFooter.TabIndex = 1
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
        Me.btnClose.Location = New System.Drawing.Point(1009, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'chkUseBeforeSetting
        '
        Me.chkUseBeforeSetting.AutoSize = True
        Me.chkUseBeforeSetting.DBColumn = "bSaveValue"
        Me.chkUseBeforeSetting.DBValue = ""
        Me.chkUseBeforeSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkUseBeforeSetting.InitValue = False
        Me.chkUseBeforeSetting.Location = New System.Drawing.Point(679, 86)
        Me.chkUseBeforeSetting.Name = "chkUseBeforeSetting"
        Me.chkUseBeforeSetting.Size = New System.Drawing.Size(135, 22)
        Me.chkUseBeforeSetting.TabIndex = 6
        Me.chkUseBeforeSetting.Text = "画面の設定値を保存"
        Me.chkUseBeforeSetting.ToolTipText = Nothing
        Me.chkUseBeforeSetting.UseVisualStyleBackColor = True
        '
        'btnReference
        '
        Me.btnReference.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference.Location = New System.Drawing.Point(621, 84)
        Me.btnReference.Name = "btnReference"
        Me.btnReference.Size = New System.Drawing.Size(52, 23)
        Me.btnReference.TabIndex = 5
        Me.btnReference.Text = "参照"
        Me.btnReference.ToolTipText = Nothing
        Me.btnReference.UseVisualStyleBackColor = True
        '
        'lblCSVFile
        '
        Me.lblCSVFile.AutoSize = True
        Me.lblCSVFile.DBColumn = Nothing
        Me.lblCSVFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCSVFile.Location = New System.Drawing.Point(26, 86)
        Me.lblCSVFile.Name = "lblCSVFile"
        Me.lblCSVFile.Size = New System.Drawing.Size(80, 18)
        Me.lblCSVFile.TabIndex = 3
        Me.lblCSVFile.Text = "CSVファイル"
        Me.lblCSVFile.ToolTipText = Nothing
        '
        'txtCSVFilePath
        '
        Me.txtCSVFilePath.BackColor = System.Drawing.Color.White
        Me.txtCSVFilePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSVFilePath.ColumnName = "CSVファイル"
        Me.txtCSVFilePath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCSVFilePath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateOnly
        Me.txtCSVFilePath.DBColumn = ""
        Me.txtCSVFilePath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtCSVFilePath.InitValue = Nothing
        Me.txtCSVFilePath.Location = New System.Drawing.Point(111, 83)
        Me.txtCSVFilePath.Name = "txtCSVFilePath"
        Me.txtCSVFilePath.NotInitialize = False
        Me.txtCSVFilePath.ReadOnly = True
        Me.txtCSVFilePath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNG
        Me.txtCSVFilePath.Size = New System.Drawing.Size(500, 25)
        Me.txtCSVFilePath.String_Type = AsysExtendControl.AecTextBox.emStringType.eNone
        Me.txtCSVFilePath.TabIndex = 4
        Me.txtCSVFilePath.ToolTipText = Nothing
        '
        'frmCSVImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1068, 756)
        Me.Controls.Add(Me.tcCSVImport)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.chkUseBeforeSetting)
        Me.Controls.Add(Me.btnReference)
        Me.Controls.Add(Me.lblCSVFile)
        Me.Controls.Add(Me.txtCSVFilePath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCSVImport"
        Me.ShowInTaskbar = False
        Me.Text = "CSVインポート"
        Me.tcCSVImport.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvCSVList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRelation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintSide.PerformLayout()
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvRelation As AsysExtendControl.AecDataGridView
    Friend WithEvents txtCSVFilePath As AsysExtendControl.AecTextBox
    Friend WithEvents lblCSVFile As AsysExtendControl.AecLabel
    Friend WithEvents btnReference As AsysExtendControl.AecButton
    Friend WithEvents tcCSVImport As AsysExtendControl.AecTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkUseBeforeSetting As AsysExtendControl.AecCheckBox
    Friend WithEvents btnDeleteImportDef As AsysExtendControl.AecButton
    Friend WithEvents btnSaveImportDef As AsysExtendControl.AecButton
    Friend WithEvents cbImportDef As AsysExtendControl.AecComboBox
    Friend WithEvents lblImportDef As AsysExtendControl.AecLabel
    Friend WithEvents btnAllRelease As AsysExtendControl.AecButton
    Friend WithEvents btnAllSetting As AsysExtendControl.AecButton
    Friend WithEvents btnRelease As AsysExtendControl.AecButton
    Friend WithEvents btnSetting As AsysExtendControl.AecButton
    Friend WithEvents chkHeader1Row As AsysExtendControl.AecCheckBox
    Friend WithEvents dgvCSVList As AsysExtendControl.AecDataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblUra As AsysExtendControl.AecLabel
    Friend WithEvents lblOmote As AsysExtendControl.AecLabel
    Friend WithEvents lblUraPattern As AsysExtendControl.AecLabel
    Friend WithEvents lblUraBunrui2 As AsysExtendControl.AecLabel
    Friend WithEvents lblUraBunrui1 As AsysExtendControl.AecLabel
    Friend WithEvents cbPatternU As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui1U As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui2U As AsysExtendControl.AecComboBox
    Friend WithEvents gbPrintSide As AsysExtendControl.AecGroupBox
    Friend WithEvents rbRyomen As AsysExtendControl.AecRadioButton
    Friend WithEvents rbKatamen As AsysExtendControl.AecRadioButton
    Friend WithEvents lblPrintSide As AsysExtendControl.AecLabel
    Friend WithEvents lblOmotePattern As AsysExtendControl.AecLabel
    Friend WithEvents lblOmoteBunrui2 As AsysExtendControl.AecLabel
    Friend WithEvents lblOmoteBunrui1 As AsysExtendControl.AecLabel
    Friend WithEvents txtOrgaID As AsysExtendControl.AecTextBox
    Friend WithEvents lblCompanyID As AsysExtendControl.AecLabel
    Friend WithEvents cbSeisakuTanto As AsysExtendControl.AecComboBox
    Friend WithEvents lblOrderDate As AsysExtendControl.AecLabel
    Friend WithEvents lblOrderTanto As AsysExtendControl.AecLabel
    Friend WithEvents txtOrderTime As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeisakuTanto As AsysExtendControl.AecLabel
    Friend WithEvents cbPatternO As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui1O As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui2O As AsysExtendControl.AecComboBox
    Friend WithEvents btnImport As AsysExtendControl.AecButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents txtOrderDate As AsysExtendControl.AecTextBox
    Friend WithEvents lblCSVCount As AsysExtendControl.AecLabel
    Friend WithEvents btnPrev As AsysExtendControl.AecButton
    Friend WithEvents btnNext As AsysExtendControl.AecButton
    Friend WithEvents btnConfig As AsysExtendControl.AecButton
    Friend WithEvents txtOrderTantoMei As AsysExtendControl.AecTextBox
    Friend WithEvents txtOrderTantoSei As AsysExtendControl.AecTextBox
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents txtImportDefID As AsysExtendControl.AecTextBox
    Friend WithEvents btnConfigCopy As AsysExtendControl.AecButton
    Friend WithEvents btnAllSettingHeaderCheck As AsysExtendControl.AecButton
End Class
