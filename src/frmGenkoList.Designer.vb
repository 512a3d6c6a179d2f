<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenkoList
    Inherits AsysExtendControl.AefBase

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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenkoList))
        btnAllSelect = New AsysExtendControl.AecButton()
        btnAllUnSelect = New AsysExtendControl.AecButton()
        btnSearchDetail = New AsysExtendControl.AecButton()
        btnMaster = New AsysExtendControl.AecButton()
        btnOutput = New AsysExtendControl.AecButton()
        btnWEBImport = New AsysExtendControl.AecButton()
        btnNew = New AsysExtendControl.AecButton()
        btnUpdate = New AsysExtendControl.AecButton()
        btnPreview = New AsysExtendControl.AecButton()
        lblCount = New AsysExtendControl.AecLabel()
        cbSearchPreset = New AsysExtendControl.AecComboBox()
        btnSearch = New AsysExtendControl.AecButton()
        lblOrderSum = New AsysExtendControl.AecLabel()
        progBar = New ProgressBar()
        dgvList = New AsysExtendControl.AecDataGridView()
        cmsMenu = New ContextMenuStrip(components)
        表面編集ToolStripMenuItem = New ToolStripMenuItem()
        裏面編集ToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem1 = New ToolStripSeparator()
        全選択ToolStripMenuItem = New ToolStripMenuItem()
        全解除ToolStripMenuItem = New ToolStripMenuItem()
        ToolStripMenuItem2 = New ToolStripSeparator()
        一覧をクリップボードにコピーToolStripMenuItem = New ToolStripMenuItem()
        pnMenu = New AsysExtendControl.AecPanel()
        btnHaisoSort = New AsysExtendControl.AecButton()
        btnSideSort = New AsysExtendControl.AecButton()
        pbBCPLogo = New AsysExtendControl.AecPictureBox()
        tsUpdate = New ToolStrip()
        tsddbUpdate = New ToolStripDropDownButton()
        tsmiReplace = New ToolStripMenuItem()
        tsmiDelete = New ToolStripMenuItem()
        tsImport = New ToolStrip()
        tsddbImport = New ToolStripDropDownButton()
        tsmiCSVImport = New ToolStripMenuItem()
        tsmiMailRecv = New ToolStripMenuItem()
        tsSetting = New ToolStrip()
        tsddbSetting = New ToolStripDropDownButton()
        tsmiSetting = New ToolStripMenuItem()
        tsOutput = New ToolStrip()
        tsddbOutput = New ToolStripDropDownButton()
        tsmiPrintHistory = New ToolStripMenuItem()
        lblBorder2 = New AsysExtendControl.AecLabel()
        lblBorder1 = New AsysExtendControl.AecLabel()
        lblBorder3 = New AsysExtendControl.AecLabel()
        lblBorder4 = New AsysExtendControl.AecLabel()
        lblSelectRowSum = New AsysExtendControl.AecLabel()
        BackGroundRecieve = New System.ComponentModel.BackgroundWorker()
        btnGenkoListEasy = New AsysExtendControl.AecButton()
        btnGenkoListAssocia = New AsysExtendControl.AecButton()
        CType(dgvList, ComponentModel.ISupportInitialize).BeginInit()
        cmsMenu.SuspendLayout()
        pnMenu.SuspendLayout()
        CType(pbBCPLogo, ComponentModel.ISupportInitialize).BeginInit()
        tsUpdate.SuspendLayout()
        tsImport.SuspendLayout()
        tsSetting.SuspendLayout()
        tsOutput.SuspendLayout()
        SuspendLayout()
        ' 
        ' btnAllSelect
        ' 
        resources.ApplyResources(btnAllSelect, "btnAllSelect")
        btnAllSelect.Name = "btnAllSelect"
        btnAllSelect.ToolTipText = Nothing
        btnAllSelect.UseVisualStyleBackColor = True
        ' 
        ' btnAllUnSelect
        ' 
        resources.ApplyResources(btnAllUnSelect, "btnAllUnSelect")
        btnAllUnSelect.Name = "btnAllUnSelect"
        btnAllUnSelect.ToolTipText = Nothing
        btnAllUnSelect.UseVisualStyleBackColor = True
        ' 
        ' btnSearchDetail
        ' 
        resources.ApplyResources(btnSearchDetail, "btnSearchDetail")
        btnSearchDetail.BackColor = Color.Transparent
        btnSearchDetail.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnSearchDetail.ForeColor = Color.White
        btnSearchDetail.Image = My.Resources.Resources.icon_search
        btnSearchDetail.Name = "btnSearchDetail"
        btnSearchDetail.ToolTipText = Nothing
        btnSearchDetail.UseVisualStyleBackColor = False
        ' 
        ' btnMaster
        ' 
        resources.ApplyResources(btnMaster, "btnMaster")
        btnMaster.BackColor = Color.Transparent
        btnMaster.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnMaster.ForeColor = Color.White
        btnMaster.Image = My.Resources.Resources.icon_master
        btnMaster.Name = "btnMaster"
        btnMaster.ToolTipText = Nothing
        btnMaster.UseVisualStyleBackColor = False
        ' 
        ' btnOutput
        ' 
        resources.ApplyResources(btnOutput, "btnOutput")
        btnOutput.BackColor = Color.Transparent
        btnOutput.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnOutput.ForeColor = Color.White
        btnOutput.Image = My.Resources.Resources.icon_print
        btnOutput.Name = "btnOutput"
        btnOutput.ToolTipText = Nothing
        btnOutput.UseVisualStyleBackColor = False
        ' 
        ' btnWEBImport
        ' 
        resources.ApplyResources(btnWEBImport, "btnWEBImport")
        btnWEBImport.BackColor = Color.Transparent
        btnWEBImport.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnWEBImport.ForeColor = Color.White
        btnWEBImport.Image = My.Resources.Resources.icon_web
        btnWEBImport.Name = "btnWEBImport"
        btnWEBImport.ToolTipText = Nothing
        btnWEBImport.UseVisualStyleBackColor = False
        ' 
        ' btnNew
        ' 
        resources.ApplyResources(btnNew, "btnNew")
        btnNew.BackColor = Color.Transparent
        btnNew.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnNew.ForeColor = Color.White
        btnNew.Image = My.Resources.Resources.icon_new
        btnNew.Name = "btnNew"
        btnNew.ToolTipText = Nothing
        btnNew.UseVisualStyleBackColor = False
        ' 
        ' btnUpdate
        ' 
        resources.ApplyResources(btnUpdate, "btnUpdate")
        btnUpdate.BackColor = Color.Transparent
        btnUpdate.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnUpdate.ForeColor = Color.White
        btnUpdate.Image = My.Resources.Resources.icon_edit
        btnUpdate.Name = "btnUpdate"
        btnUpdate.ToolTipText = Nothing
        btnUpdate.UseVisualStyleBackColor = False
        ' 
        ' btnPreview
        ' 
        resources.ApplyResources(btnPreview, "btnPreview")
        btnPreview.BackColor = Color.Transparent
        btnPreview.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(56))
        btnPreview.ForeColor = Color.White
        btnPreview.Image = My.Resources.Resources.icon_preview
        btnPreview.Name = "btnPreview"
        btnPreview.ToolTipText = Nothing
        btnPreview.UseVisualStyleBackColor = False
        ' 
        ' lblCount
        ' 
        resources.ApplyResources(lblCount, "lblCount")
        lblCount.DBColumn = Nothing
        lblCount.Name = "lblCount"
        lblCount.ToolTipText = Nothing
        ' 
        ' cbSearchPreset
        ' 
        cbSearchPreset.BorderColor = Color.LightGray
        cbSearchPreset.BorderStyle = ButtonBorderStyle.Solid
        cbSearchPreset.BorderWidth = 1
        cbSearchPreset.ColumnName = ""
        cbSearchPreset.DBColumn = "SearchPreset"
        cbSearchPreset.DropDownStyle = ComboBoxStyle.DropDownList
        resources.ApplyResources(cbSearchPreset, "cbSearchPreset")
        cbSearchPreset.FormattingEnabled = True
        cbSearchPreset.InitValue = Nothing
        cbSearchPreset.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        cbSearchPreset.Name = "cbSearchPreset"
        cbSearchPreset.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        cbSearchPreset.ToolTipText = Nothing
        ' 
        ' btnSearch
        ' 
        resources.ApplyResources(btnSearch, "btnSearch")
        btnSearch.ForeColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnSearch.Image = My.Resources.Resources.icon_btn_search
        btnSearch.Name = "btnSearch"
        btnSearch.ToolTipText = Nothing
        btnSearch.UseVisualStyleBackColor = True
        ' 
        ' lblOrderSum
        ' 
        resources.ApplyResources(lblOrderSum, "lblOrderSum")
        lblOrderSum.DBColumn = Nothing
        lblOrderSum.Name = "lblOrderSum"
        lblOrderSum.ToolTipText = Nothing
        ' 
        ' progBar
        ' 
        resources.ApplyResources(progBar, "progBar")
        progBar.Name = "progBar"
        ' 
        ' dgvList
        ' 
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToResizeRows = False
        resources.ApplyResources(dgvList, "dgvList")
        dgvList.BackgroundColor = SystemColors.Window
        dgvList.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvList.ContextMenuStrip = cmsMenu
        dgvList.Name = "dgvList"
        dgvList.RowTemplate.Height = 21
        dgvList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvList.ToolTipText = Nothing
        ' 
        ' cmsMenu
        ' 
        cmsMenu.Items.AddRange(New ToolStripItem() {表面編集ToolStripMenuItem, 裏面編集ToolStripMenuItem, ToolStripMenuItem1, 全選択ToolStripMenuItem, 全解除ToolStripMenuItem, ToolStripMenuItem2, 一覧をクリップボードにコピーToolStripMenuItem})
        cmsMenu.Name = "cmsMenu"
        resources.ApplyResources(cmsMenu, "cmsMenu")
        ' 
        ' 表面編集ToolStripMenuItem
        ' 
        表面編集ToolStripMenuItem.Name = "表面編集ToolStripMenuItem"
        resources.ApplyResources(表面編集ToolStripMenuItem, "表面編集ToolStripMenuItem")
        ' 
        ' 裏面編集ToolStripMenuItem
        ' 
        裏面編集ToolStripMenuItem.Name = "裏面編集ToolStripMenuItem"
        resources.ApplyResources(裏面編集ToolStripMenuItem, "裏面編集ToolStripMenuItem")
        ' 
        ' ToolStripMenuItem1
        ' 
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(ToolStripMenuItem1, "ToolStripMenuItem1")
        ' 
        ' 全選択ToolStripMenuItem
        ' 
        全選択ToolStripMenuItem.Name = "全選択ToolStripMenuItem"
        resources.ApplyResources(全選択ToolStripMenuItem, "全選択ToolStripMenuItem")
        ' 
        ' 全解除ToolStripMenuItem
        ' 
        全解除ToolStripMenuItem.Name = "全解除ToolStripMenuItem"
        resources.ApplyResources(全解除ToolStripMenuItem, "全解除ToolStripMenuItem")
        ' 
        ' ToolStripMenuItem2
        ' 
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(ToolStripMenuItem2, "ToolStripMenuItem2")
        ' 
        ' 一覧をクリップボードにコピーToolStripMenuItem
        ' 
        一覧をクリップボードにコピーToolStripMenuItem.Name = "一覧をクリップボードにコピーToolStripMenuItem"
        resources.ApplyResources(一覧をクリップボードにコピーToolStripMenuItem, "一覧をクリップボードにコピーToolStripMenuItem")
        ' 
        ' pnMenu
        ' 
        resources.ApplyResources(pnMenu, "pnMenu")
        pnMenu.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        pnMenu.Controls.Add(btnHaisoSort)
        pnMenu.Controls.Add(btnSideSort)
        pnMenu.Controls.Add(pbBCPLogo)
        pnMenu.Controls.Add(tsUpdate)
        pnMenu.Controls.Add(tsImport)
        pnMenu.Controls.Add(tsSetting)
        pnMenu.Controls.Add(tsOutput)
        pnMenu.Controls.Add(lblBorder2)
        pnMenu.Controls.Add(lblBorder1)
        pnMenu.Controls.Add(btnNew)
        pnMenu.Controls.Add(btnMaster)
        pnMenu.Controls.Add(btnUpdate)
        pnMenu.Controls.Add(btnOutput)
        pnMenu.Controls.Add(btnWEBImport)
        pnMenu.Controls.Add(btnPreview)
        pnMenu.Controls.Add(btnSearchDetail)
        pnMenu.Name = "pnMenu"
        pnMenu.ToolTipText = Nothing
        ' 
        ' btnHaisoSort
        ' 
        resources.ApplyResources(btnHaisoSort, "btnHaisoSort")
        btnHaisoSort.BackColor = Color.Transparent
        btnHaisoSort.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnHaisoSort.ForeColor = Color.White
        btnHaisoSort.Image = My.Resources.Resources.icon_sort_delivery
        btnHaisoSort.Name = "btnHaisoSort"
        btnHaisoSort.ToolTipText = Nothing
        btnHaisoSort.UseVisualStyleBackColor = False
        ' 
        ' btnSideSort
        ' 
        resources.ApplyResources(btnSideSort, "btnSideSort")
        btnSideSort.BackColor = Color.Transparent
        btnSideSort.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnSideSort.ForeColor = Color.White
        btnSideSort.Image = My.Resources.Resources.icon_sort_printside
        btnSideSort.Name = "btnSideSort"
        btnSideSort.ToolTipText = Nothing
        btnSideSort.UseVisualStyleBackColor = False
        ' 
        ' pbBCPLogo
        ' 
        resources.ApplyResources(pbBCPLogo, "pbBCPLogo")
        pbBCPLogo.Image = My.Resources.Resources.header_logo
        pbBCPLogo.Name = "pbBCPLogo"
        pbBCPLogo.TabStop = False
        pbBCPLogo.ToolTipText = Nothing
        ' 
        ' tsUpdate
        ' 
        tsUpdate.AllowMerge = False
        resources.ApplyResources(tsUpdate, "tsUpdate")
        tsUpdate.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        tsUpdate.CanOverflow = False
        tsUpdate.GripStyle = ToolStripGripStyle.Hidden
        tsUpdate.Items.AddRange(New ToolStripItem() {tsddbUpdate})
        tsUpdate.Name = "tsUpdate"
        tsUpdate.RenderMode = ToolStripRenderMode.System
        tsUpdate.ShowItemToolTips = False
        ' 
        ' tsddbUpdate
        ' 
        tsddbUpdate.AccessibleRole = AccessibleRole.None
        resources.ApplyResources(tsddbUpdate, "tsddbUpdate")
        tsddbUpdate.AutoToolTip = False
        tsddbUpdate.BackgroundImage = My.Resources.Resources.icon_arrow_down
        tsddbUpdate.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsddbUpdate.DropDownItems.AddRange(New ToolStripItem() {tsmiReplace, tsmiDelete})
        tsddbUpdate.Name = "tsddbUpdate"
        tsddbUpdate.ShowDropDownArrow = False
        ' 
        ' tsmiReplace
        ' 
        tsmiReplace.Image = My.Resources.Resources.icon_replace
        tsmiReplace.Name = "tsmiReplace"
        resources.ApplyResources(tsmiReplace, "tsmiReplace")
        ' 
        ' tsmiDelete
        ' 
        tsmiDelete.Image = My.Resources.Resources.icon_delete
        tsmiDelete.Name = "tsmiDelete"
        resources.ApplyResources(tsmiDelete, "tsmiDelete")
        ' 
        ' tsImport
        ' 
        tsImport.AllowMerge = False
        resources.ApplyResources(tsImport, "tsImport")
        tsImport.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        tsImport.CanOverflow = False
        tsImport.GripStyle = ToolStripGripStyle.Hidden
        tsImport.Items.AddRange(New ToolStripItem() {tsddbImport})
        tsImport.Name = "tsImport"
        tsImport.RenderMode = ToolStripRenderMode.System
        tsImport.ShowItemToolTips = False
        ' 
        ' tsddbImport
        ' 
        resources.ApplyResources(tsddbImport, "tsddbImport")
        tsddbImport.AutoToolTip = False
        tsddbImport.BackgroundImage = My.Resources.Resources.icon_arrow_down
        tsddbImport.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsddbImport.DropDownItems.AddRange(New ToolStripItem() {tsmiCSVImport, tsmiMailRecv})
        tsddbImport.ForeColor = Color.White
        tsddbImport.Name = "tsddbImport"
        tsddbImport.ShowDropDownArrow = False
        ' 
        ' tsmiCSVImport
        ' 
        tsmiCSVImport.Image = My.Resources.Resources.icon_csv
        tsmiCSVImport.Name = "tsmiCSVImport"
        resources.ApplyResources(tsmiCSVImport, "tsmiCSVImport")
        ' 
        ' tsmiMailRecv
        ' 
        tsmiMailRecv.Image = My.Resources.Resources.icon_mail
        tsmiMailRecv.Name = "tsmiMailRecv"
        resources.ApplyResources(tsmiMailRecv, "tsmiMailRecv")
        ' 
        ' tsSetting
        ' 
        tsSetting.AllowMerge = False
        resources.ApplyResources(tsSetting, "tsSetting")
        tsSetting.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        tsSetting.CanOverflow = False
        tsSetting.GripStyle = ToolStripGripStyle.Hidden
        tsSetting.Items.AddRange(New ToolStripItem() {tsddbSetting})
        tsSetting.Name = "tsSetting"
        tsSetting.RenderMode = ToolStripRenderMode.System
        tsSetting.ShowItemToolTips = False
        ' 
        ' tsddbSetting
        ' 
        tsddbSetting.AccessibleRole = AccessibleRole.None
        resources.ApplyResources(tsddbSetting, "tsddbSetting")
        tsddbSetting.AutoToolTip = False
        tsddbSetting.BackgroundImage = My.Resources.Resources.icon_arrow_down
        tsddbSetting.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsddbSetting.DropDownItems.AddRange(New ToolStripItem() {tsmiSetting})
        tsddbSetting.ForeColor = Color.White
        tsddbSetting.Name = "tsddbSetting"
        tsddbSetting.ShowDropDownArrow = False
        ' 
        ' tsmiSetting
        ' 
        tsmiSetting.Image = My.Resources.Resources.icon_setting
        tsmiSetting.Name = "tsmiSetting"
        resources.ApplyResources(tsmiSetting, "tsmiSetting")
        ' 
        ' tsOutput
        ' 
        tsOutput.AllowMerge = False
        resources.ApplyResources(tsOutput, "tsOutput")
        tsOutput.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        tsOutput.CanOverflow = False
        tsOutput.GripStyle = ToolStripGripStyle.Hidden
        tsOutput.Items.AddRange(New ToolStripItem() {tsddbOutput})
        tsOutput.Name = "tsOutput"
        tsOutput.RenderMode = ToolStripRenderMode.System
        tsOutput.ShowItemToolTips = False
        ' 
        ' tsddbOutput
        ' 
        tsddbOutput.AccessibleRole = AccessibleRole.None
        resources.ApplyResources(tsddbOutput, "tsddbOutput")
        tsddbOutput.AutoToolTip = False
        tsddbOutput.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        tsddbOutput.BackgroundImage = My.Resources.Resources.icon_arrow_down
        tsddbOutput.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsddbOutput.DropDownItems.AddRange(New ToolStripItem() {tsmiPrintHistory})
        tsddbOutput.ForeColor = Color.White
        tsddbOutput.Name = "tsddbOutput"
        tsddbOutput.ShowDropDownArrow = False
        ' 
        ' tsmiPrintHistory
        ' 
        tsmiPrintHistory.Image = My.Resources.Resources.icon_history
        tsmiPrintHistory.Name = "tsmiPrintHistory"
        resources.ApplyResources(tsmiPrintHistory, "tsmiPrintHistory")
        ' 
        ' lblBorder2
        ' 
        resources.ApplyResources(lblBorder2, "lblBorder2")
        lblBorder2.BackColor = Color.Maroon
        lblBorder2.BorderStyle = BorderStyle.FixedSingle
        lblBorder2.DBColumn = Nothing
        lblBorder2.FlatStyle = FlatStyle.Flat
        lblBorder2.ForeColor = Color.White
        lblBorder2.Name = "lblBorder2"
        lblBorder2.ToolTipText = Nothing
        ' 
        ' lblBorder1
        ' 
        resources.ApplyResources(lblBorder1, "lblBorder1")
        lblBorder1.BackColor = Color.Maroon
        lblBorder1.BorderStyle = BorderStyle.FixedSingle
        lblBorder1.DBColumn = Nothing
        lblBorder1.FlatStyle = FlatStyle.Flat
        lblBorder1.ForeColor = Color.White
        lblBorder1.Name = "lblBorder1"
        lblBorder1.ToolTipText = Nothing
        ' 
        ' lblBorder3
        ' 
        resources.ApplyResources(lblBorder3, "lblBorder3")
        lblBorder3.BackColor = Color.Maroon
        lblBorder3.BorderStyle = BorderStyle.FixedSingle
        lblBorder3.DBColumn = Nothing
        lblBorder3.FlatStyle = FlatStyle.Flat
        lblBorder3.ForeColor = Color.White
        lblBorder3.Name = "lblBorder3"
        lblBorder3.ToolTipText = Nothing
        ' 
        ' lblBorder4
        ' 
        resources.ApplyResources(lblBorder4, "lblBorder4")
        lblBorder4.BackColor = Color.Maroon
        lblBorder4.BorderStyle = BorderStyle.FixedSingle
        lblBorder4.DBColumn = Nothing
        lblBorder4.FlatStyle = FlatStyle.Flat
        lblBorder4.ForeColor = Color.White
        lblBorder4.Name = "lblBorder4"
        lblBorder4.ToolTipText = Nothing
        ' 
        ' lblSelectRowSum
        ' 
        resources.ApplyResources(lblSelectRowSum, "lblSelectRowSum")
        lblSelectRowSum.DBColumn = Nothing
        lblSelectRowSum.Name = "lblSelectRowSum"
        lblSelectRowSum.ToolTipText = Nothing
        ' 
        ' btnGenkoListEasy
        ' 
        resources.ApplyResources(btnGenkoListEasy, "btnGenkoListEasy")
        btnGenkoListEasy.Name = "btnGenkoListEasy"
        btnGenkoListEasy.ToolTipText = Nothing
        btnGenkoListEasy.UseVisualStyleBackColor = True
        ' 
        ' btnGenkoListAssocia
        ' 
        resources.ApplyResources(btnGenkoListAssocia, "btnGenkoListAssocia")
        btnGenkoListAssocia.Name = "btnGenkoListAssocia"
        btnGenkoListAssocia.ToolTipText = Nothing
        btnGenkoListAssocia.UseVisualStyleBackColor = True
        ' 
        ' frmGenkoList
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.WhiteSmoke
        Controls.Add(btnGenkoListAssocia)
        Controls.Add(btnGenkoListEasy)
        Controls.Add(lblSelectRowSum)
        Controls.Add(lblBorder4)
        Controls.Add(btnSearch)
        Controls.Add(cbSearchPreset)
        Controls.Add(lblBorder3)
        Controls.Add(progBar)
        Controls.Add(dgvList)
        Controls.Add(lblOrderSum)
        Controls.Add(lblCount)
        Controls.Add(btnAllUnSelect)
        Controls.Add(btnAllSelect)
        Controls.Add(pnMenu)
        ForeColor = SystemColors.WindowText
        Name = "frmGenkoList"
        CType(dgvList, ComponentModel.ISupportInitialize).EndInit()
        cmsMenu.ResumeLayout(False)
        pnMenu.ResumeLayout(False)
        CType(pbBCPLogo, ComponentModel.ISupportInitialize).EndInit()
        tsUpdate.ResumeLayout(False)
        tsUpdate.PerformLayout()
        tsImport.ResumeLayout(False)
        tsImport.PerformLayout()
        tsSetting.ResumeLayout(False)
        tsSetting.PerformLayout()
        tsOutput.ResumeLayout(False)
        tsOutput.PerformLayout()
        ResumeLayout(False)
        PerformLayout()

    End Sub

    Friend WithEvents btnAllSelect As AsysExtendControl.AecButton
    Friend WithEvents btnAllUnSelect As AsysExtendControl.AecButton
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents lblOrderSum As AsysExtendControl.AecLabel
    Friend WithEvents progBar As ProgressBar
    Protected WithEvents btnSearchDetail As AsysExtendControl.AecButton
    Protected WithEvents btnMaster As AsysExtendControl.AecButton
    Protected WithEvents btnOutput As AsysExtendControl.AecButton
    Protected WithEvents btnWEBImport As AsysExtendControl.AecButton
    Protected WithEvents btnNew As AsysExtendControl.AecButton
    Protected WithEvents btnUpdate As AsysExtendControl.AecButton
    Protected WithEvents btnPreview As AsysExtendControl.AecButton
    Protected WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents cbSearchPreset As AsysExtendControl.AecComboBox
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblBorder1 As AsysExtendControl.AecLabel
    Friend WithEvents lblBorder2 As AsysExtendControl.AecLabel
    Friend WithEvents tsOutput As ToolStrip
    Friend WithEvents tsddbOutput As ToolStripDropDownButton
    Friend WithEvents tsmiPrintHistory As ToolStripMenuItem
    Friend WithEvents tsSetting As ToolStrip
    Friend WithEvents tsddbSetting As ToolStripDropDownButton
    Friend WithEvents tsmiSetting As ToolStripMenuItem
    Friend WithEvents tsImport As ToolStrip
    Friend WithEvents tsddbImport As ToolStripDropDownButton
    Friend WithEvents tsmiCSVImport As ToolStripMenuItem
    Friend WithEvents tsmiMailRecv As ToolStripMenuItem
    Friend WithEvents tsUpdate As ToolStrip
    Friend WithEvents tsddbUpdate As ToolStripDropDownButton
    Friend WithEvents tsmiReplace As ToolStripMenuItem
    Friend WithEvents tsmiDelete As ToolStripMenuItem
    Friend WithEvents lblBorder3 As AsysExtendControl.AecLabel
    Friend WithEvents lblBorder4 As AsysExtendControl.AecLabel
    Friend WithEvents lblSelectRowSum As AsysExtendControl.AecLabel
    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents 全解除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 全選択ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents 一覧をクリップボードにコピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackGroundRecieve As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnGenkoListEasy As AsysExtendControl.AecButton
    Friend WithEvents pbBCPLogo As AsysExtendControl.AecPictureBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents 表面編集ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 裏面編集ToolStripMenuItem As ToolStripMenuItem
    Protected WithEvents btnHaisoSort As AsysExtendControl.AecButton
    Protected WithEvents btnSideSort As AsysExtendControl.AecButton
    Friend WithEvents btnGenkoListAssocia As AsysExtendControl.AecButton
End Class
