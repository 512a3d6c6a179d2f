Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    Friend WithEvents cbAddressC2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressB2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressA2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressNm2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbYubin1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressC1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressB1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressA1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressNm1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbPasoID As AsysExtendControl.AecComboBox
    Friend WithEvents cbVoiceMail As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree10 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree9 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree8 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree7 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree6 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree5 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree4 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFree1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbKeitai3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbKeitai2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbKeitai1 As AsysExtendControl.AecComboBox
    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents マスタ設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents udGaijiCharNum10 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum9 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum8 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum7 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum6 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum5 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum4 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum3 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum2 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents udGaijiCharNum1 As AsysExtendControl.AecNumericUpDown
    Friend WithEvents pcGaiji1 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji10 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji9 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji8 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji7 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji6 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji5 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji4 As AsysExtendControl.AecPictureBox
End Class
