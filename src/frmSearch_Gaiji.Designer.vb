<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSearch_Gaiji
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnAllClear = New AsysExtendControl.AecButton()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.txtOyamoji = New AsysExtendControl.AecTextBox()
        Me.lblOyamoji = New AsysExtendControl.AecLabel()
        Me.txtKakusuFrom = New AsysExtendControl.AecTextBox()
        Me.lblKakusu = New AsysExtendControl.AecLabel()
        Me.txtYomi = New AsysExtendControl.AecTextBox()
        Me.lblYomi = New AsysExtendControl.AecLabel()
        Me.txtKakusuTo = New AsysExtendControl.AecTextBox()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.txtGaijiType = New AsysExtendControl.AecTextBox()
        Me.lblGaijiType = New AsysExtendControl.AecLabel()
        Me.txtCharCode = New AsysExtendControl.AecTextBox()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.pnFooter.SuspendLayout
        Me.pnMenu.SuspendLayout
        Me.SuspendLayout
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 257)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(248, 48)
        Me.pnFooter.TabIndex = 12
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(180, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = true
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(55,Byte),Integer), CType(CType(54,Byte),Integer))
        Me.pnMenu.Controls.Add(Me.btnAllClear)
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(248, 66)
        Me.pnMenu.TabIndex = 30
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnAllClear
        '
        Me.btnAllClear.BackColor = System.Drawing.Color.Transparent
        Me.btnAllClear.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(55,Byte),Integer), CType(CType(54,Byte),Integer))
        Me.btnAllClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllClear.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.btnAllClear.ForeColor = System.Drawing.Color.White
        Me.btnAllClear.Image = My.Resources.Resources.icon_delete
        Me.btnAllClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAllClear.Location = New System.Drawing.Point(12, 7)
        Me.btnAllClear.Name = "btnAllClear"
        Me.btnAllClear.Size = New System.Drawing.Size(60, 56)
        Me.btnAllClear.TabIndex = 0
        Me.btnAllClear.Text = "クリア"
        Me.btnAllClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAllClear.ToolTipText = Nothing
        Me.btnAllClear.UseVisualStyleBackColor = false
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(55,Byte),Integer), CType(CType(54,Byte),Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Image = My.Resources.Resources.icon_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(176, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = false
        '
        'txtOyamoji
        '
        Me.txtOyamoji.BackColor = System.Drawing.Color.White
        Me.txtOyamoji.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOyamoji.ColumnName = "親文字"
        Me.txtOyamoji.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOyamoji.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOyamoji.DBColumn = "sOyamoji"
        Me.txtOyamoji.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtOyamoji.InitValue = Nothing
        Me.txtOyamoji.Location = New System.Drawing.Point(91, 88)
        Me.txtOyamoji.Name = "txtOyamoji"
        Me.txtOyamoji.NotInitialize = false
        Me.txtOyamoji.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOyamoji.Size = New System.Drawing.Size(50, 25)
        Me.txtOyamoji.String_Type = AsysExtendControl.AecTextBox.emStringType.Moji
        Me.txtOyamoji.TabIndex = 1
        Me.txtOyamoji.ToolTipText = Nothing
        '
        'lblOyamoji
        '
        Me.lblOyamoji.AutoSize = true
        Me.lblOyamoji.DBColumn = Nothing
        Me.lblOyamoji.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.lblOyamoji.Location = New System.Drawing.Point(41, 90)
        Me.lblOyamoji.Name = "lblOyamoji"
        Me.lblOyamoji.Size = New System.Drawing.Size(44, 18)
        Me.lblOyamoji.TabIndex = 0
        Me.lblOyamoji.Text = "親文字"
        Me.lblOyamoji.ToolTipText = Nothing
        '
        'txtKakusuFrom
        '
        Me.txtKakusuFrom.BackColor = System.Drawing.Color.White
        Me.txtKakusuFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKakusuFrom.ColumnName = "画数（From）"
        Me.txtKakusuFrom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKakusuFrom.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtKakusuFrom.DBColumn = "lKakuNumFrom"
        Me.txtKakusuFrom.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtKakusuFrom.InitValue = Nothing
        Me.txtKakusuFrom.Location = New System.Drawing.Point(91, 150)
        Me.txtKakusuFrom.Name = "txtKakusuFrom"
        Me.txtKakusuFrom.NotInitialize = false
        Me.txtKakusuFrom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtKakusuFrom.Size = New System.Drawing.Size(50, 25)
        Me.txtKakusuFrom.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtKakusuFrom.TabIndex = 5
        Me.txtKakusuFrom.ToolTipText = Nothing
        '
        'lblKakusu
        '
        Me.lblKakusu.AutoSize = true
        Me.lblKakusu.DBColumn = Nothing
        Me.lblKakusu.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.lblKakusu.Location = New System.Drawing.Point(53, 152)
        Me.lblKakusu.Name = "lblKakusu"
        Me.lblKakusu.Size = New System.Drawing.Size(32, 18)
        Me.lblKakusu.TabIndex = 4
        Me.lblKakusu.Text = "画数"
        Me.lblKakusu.ToolTipText = Nothing
        '
        'txtYomi
        '
        Me.txtYomi.BackColor = System.Drawing.Color.White
        Me.txtYomi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYomi.ColumnName = "読み"
        Me.txtYomi.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtYomi.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtYomi.DBColumn = "sYomi"
        Me.txtYomi.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtYomi.InitValue = Nothing
        Me.txtYomi.Location = New System.Drawing.Point(91, 119)
        Me.txtYomi.Name = "txtYomi"
        Me.txtYomi.NotInitialize = false
        Me.txtYomi.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtYomi.Size = New System.Drawing.Size(50, 25)
        Me.txtYomi.String_Type = AsysExtendControl.AecTextBox.emStringType.Moji
        Me.txtYomi.TabIndex = 3
        Me.txtYomi.ToolTipText = Nothing
        '
        'lblYomi
        '
        Me.lblYomi.AutoSize = true
        Me.lblYomi.DBColumn = Nothing
        Me.lblYomi.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.lblYomi.Location = New System.Drawing.Point(53, 121)
        Me.lblYomi.Name = "lblYomi"
        Me.lblYomi.Size = New System.Drawing.Size(32, 18)
        Me.lblYomi.TabIndex = 2
        Me.lblYomi.Text = "読み"
        Me.lblYomi.ToolTipText = Nothing
        '
        'txtKakusuTo
        '
        Me.txtKakusuTo.BackColor = System.Drawing.Color.White
        Me.txtKakusuTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKakusuTo.ColumnName = "画数（To）"
        Me.txtKakusuTo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKakusuTo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtKakusuTo.DBColumn = "lKakuNumTo"
        Me.txtKakusuTo.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtKakusuTo.InitValue = Nothing
        Me.txtKakusuTo.Location = New System.Drawing.Point(173, 150)
        Me.txtKakusuTo.Name = "txtKakusuTo"
        Me.txtKakusuTo.NotInitialize = false
        Me.txtKakusuTo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtKakusuTo.Size = New System.Drawing.Size(50, 25)
        Me.txtKakusuTo.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtKakusuTo.TabIndex = 7
        Me.txtKakusuTo.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = true
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecLabel1.Location = New System.Drawing.Point(147, 152)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(20, 18)
        Me.AecLabel1.TabIndex = 6
        Me.AecLabel1.Text = "～"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'txtGaijiType
        '
        Me.txtGaijiType.BackColor = System.Drawing.Color.White
        Me.txtGaijiType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiType.ColumnName = "外字種別"
        Me.txtGaijiType.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiType.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtGaijiType.DBColumn = "lGaijiType"
        Me.txtGaijiType.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtGaijiType.InitValue = Nothing
        Me.txtGaijiType.Location = New System.Drawing.Point(91, 181)
        Me.txtGaijiType.Name = "txtGaijiType"
        Me.txtGaijiType.NotInitialize = false
        Me.txtGaijiType.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtGaijiType.Size = New System.Drawing.Size(50, 25)
        Me.txtGaijiType.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtGaijiType.TabIndex = 9
        Me.txtGaijiType.ToolTipText = Nothing
        '
        'lblGaijiType
        '
        Me.lblGaijiType.AutoSize = true
        Me.lblGaijiType.DBColumn = Nothing
        Me.lblGaijiType.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.lblGaijiType.Location = New System.Drawing.Point(29, 183)
        Me.lblGaijiType.Name = "lblGaijiType"
        Me.lblGaijiType.Size = New System.Drawing.Size(56, 18)
        Me.lblGaijiType.TabIndex = 8
        Me.lblGaijiType.Text = "外字種別"
        Me.lblGaijiType.ToolTipText = Nothing
        '
        'txtCharCode
        '
        Me.txtCharCode.BackColor = System.Drawing.Color.White
        Me.txtCharCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCharCode.ColumnName = "文字コード"
        Me.txtCharCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCharCode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtCharCode.DBColumn = "sConvFontCode"
        Me.txtCharCode.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.txtCharCode.InitValue = Nothing
        Me.txtCharCode.Location = New System.Drawing.Point(91, 212)
        Me.txtCharCode.Name = "txtCharCode"
        Me.txtCharCode.NotInitialize = false
        Me.txtCharCode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtCharCode.Size = New System.Drawing.Size(50, 25)
        Me.txtCharCode.String_Type = AsysExtendControl.AecTextBox.emStringType.Abc
        Me.txtCharCode.TabIndex = 11
        Me.txtCharCode.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = true
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecLabel2.Location = New System.Drawing.Point(17, 214)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel2.TabIndex = 10
        Me.AecLabel2.Text = "文字コード"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'frmSearch_Gaiji
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(247, 305)
        Me.Controls.Add(Me.txtCharCode)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.txtGaijiType)
        Me.Controls.Add(Me.lblGaijiType)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.txtKakusuTo)
        Me.Controls.Add(Me.txtOyamoji)
        Me.Controls.Add(Me.lblOyamoji)
        Me.Controls.Add(Me.txtKakusuFrom)
        Me.Controls.Add(Me.lblKakusu)
        Me.Controls.Add(Me.txtYomi)
        Me.Controls.Add(Me.lblYomi)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmSearch_Gaiji"
        Me.ShowInTaskbar = false
        Me.Text = "検索"
        Me.pnFooter.ResumeLayout(false)
        Me.pnMenu.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnAllClear As AsysExtendControl.AecButton
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents txtOyamoji As AsysExtendControl.AecTextBox
    Friend WithEvents lblOyamoji As AsysExtendControl.AecLabel
    Friend WithEvents txtKakusuFrom As AsysExtendControl.AecTextBox
    Friend WithEvents lblKakusu As AsysExtendControl.AecLabel
    Friend WithEvents txtYomi As AsysExtendControl.AecTextBox
    Friend WithEvents lblYomi As AsysExtendControl.AecLabel
    Friend WithEvents txtKakusuTo As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents txtGaijiType As AsysExtendControl.AecTextBox
    Friend WithEvents lblGaijiType As AsysExtendControl.AecLabel
    Friend WithEvents txtCharCode As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
End Class
