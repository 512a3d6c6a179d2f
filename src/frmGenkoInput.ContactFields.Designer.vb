Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    Friend WithEvents btnZipCode1 As AsysExtendControl.AecButton
    Friend WithEvents lblBiko As AsysExtendControl.AecLabel
    Friend WithEvents txtBiko As AsysExtendControl.AecTextBox
    Friend WithEvents lstZipCode1 As ListBox
    Friend WithEvents lstZipCode3 As ListBox
    Friend WithEvents lstZipCode2 As ListBox
    Friend WithEvents lblOrderBushoNm As AsysExtendControl.AecLabel
    Friend WithEvents txtOrderBusyoNm As AsysExtendControl.AecTextBox
    Friend WithEvents lblOrderComName As AsysExtendControl.AecLabel
    Friend WithEvents txtOrderKaisyaNm As AsysExtendControl.AecTextBox
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnHeader As AsysExtendControl.AecPanel
    Friend WithEvents tsSave As ToolStrip
    Friend WithEvents tsddbSave As ToolStripDropDownButton

    Friend WithEvents tsmiSaveOtherData As ToolStripMenuItem

    Friend WithEvents cbEmail3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbEmail2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbEmail1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbURL As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxF3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxE3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxD3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFax3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelB3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelA3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxF2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxE2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxD2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFax2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelB2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelA2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxF1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxE1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbFax1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelB1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelFaxD1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbTelA1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbYubin3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressC3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressB3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressA3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbAddressNm3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbYubin2 As AsysExtendControl.AecComboBox
End Class
