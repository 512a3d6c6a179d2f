<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintMsg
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New AsysExtendControl.AecButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.lblSide = New AsysExtendControl.AecLabel()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.AecLabel5 = New AsysExtendControl.AecLabel()
        Me.AecLabel6 = New AsysExtendControl.AecLabel()
        Me.AecLabel7 = New AsysExtendControl.AecLabel()
        Me.AecLabel8 = New AsysExtendControl.AecLabel()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.lblNum = New AsysExtendControl.AecLabel()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(279, 198)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 36)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.ToolTipText = Nothing
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(177, 198)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 36)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel1.Location = New System.Drawing.Point(22, 16)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(35, 20)
        Me.AecLabel1.TabIndex = 2
        Me.AecLabel1.Text = "次の"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'lblSide
        '
        Me.lblSide.AutoSize = True
        Me.lblSide.DBColumn = Nothing
        Me.lblSide.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSide.Location = New System.Drawing.Point(63, 13)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(42, 24)
        Me.lblSide.TabIndex = 3
        Me.lblSide.Text = "表面"
        Me.lblSide.ToolTipText = Nothing
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel3.Location = New System.Drawing.Point(111, 16)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(100, 20)
        Me.AecLabel3.TabIndex = 4
        Me.AecLabel3.Text = "を印刷します。"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel4.Location = New System.Drawing.Point(22, 39)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(282, 20)
        Me.AecLabel4.TabIndex = 5
        Me.AecLabel4.Text = "内容をご確認の上、継続する場合は「ＯＫ」を"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = Nothing
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel5.Location = New System.Drawing.Point(22, 59)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(373, 20)
        Me.AecLabel5.TabIndex = 6
        Me.AecLabel5.Text = "印刷を中断する場合は、「キャンセル」を押下してください。"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'AecLabel6
        '
        Me.AecLabel6.DBColumn = Nothing
        Me.AecLabel6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel6.Location = New System.Drawing.Point(50, 91)
        Me.AecLabel6.Name = "AecLabel6"
        Me.AecLabel6.Size = New System.Drawing.Size(67, 20)
        Me.AecLabel6.TabIndex = 7
        Me.AecLabel6.Text = "原稿ID："
        Me.AecLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AecLabel6.ToolTipText = Nothing
        '
        'AecLabel7
        '
        Me.AecLabel7.DBColumn = Nothing
        Me.AecLabel7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel7.Location = New System.Drawing.Point(50, 122)
        Me.AecLabel7.Name = "AecLabel7"
        Me.AecLabel7.Size = New System.Drawing.Size(67, 20)
        Me.AecLabel7.TabIndex = 8
        Me.AecLabel7.Text = "氏　名："
        Me.AecLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AecLabel7.ToolTipText = Nothing
        '
        'AecLabel8
        '
        Me.AecLabel8.DBColumn = Nothing
        Me.AecLabel8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel8.Location = New System.Drawing.Point(50, 155)
        Me.AecLabel8.Name = "AecLabel8"
        Me.AecLabel8.Size = New System.Drawing.Size(67, 20)
        Me.AecLabel8.TabIndex = 9
        Me.AecLabel8.Text = "枚　数："
        Me.AecLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AecLabel8.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID.Location = New System.Drawing.Point(123, 90)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(223, 20)
        Me.lblID.TabIndex = 10
        Me.lblID.Text = "原稿ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(123, 121)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(223, 20)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "氏名"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblName.ToolTipText = Nothing
        '
        'lblNum
        '
        Me.lblNum.DBColumn = Nothing
        Me.lblNum.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNum.Location = New System.Drawing.Point(123, 154)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.Size = New System.Drawing.Size(223, 20)
        Me.lblNum.TabIndex = 12
        Me.lblNum.Text = "枚数"
        Me.lblNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNum.ToolTipText = Nothing
        '
        'frmPrintMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNum)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.AecLabel8)
        Me.Controls.Add(Me.AecLabel7)
        Me.Controls.Add(Me.AecLabel6)
        Me.Controls.Add(Me.AecLabel5)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.lblSide)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmPrintMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷確認"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As AsysExtendControl.AecButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents lblSide As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel5 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel6 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel7 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel8 As AsysExtendControl.AecLabel
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents lblNum As AsysExtendControl.AecLabel
End Class
