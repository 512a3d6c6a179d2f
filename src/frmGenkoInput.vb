' Declares the fields of a form class derived from AefBase. The input controls are declared
' WithEvents, so Handles clauses can attach event handlers to them, and the private fields hold
' the form's state, with every Boolean flag starting as False.
Imports AsysExtendControl
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' This is the designer container; an IContainer can own components so that they are disposed
    ''' together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes the control reachable from the whole assembly, and WithEvents lets its events
    ''' be handled declaratively.
    ''' </summary>
    Friend WithEvents pcGaiji3 As AsysExtendControl.AecPictureBox
    Friend WithEvents pcGaiji2 As AsysExtendControl.AecPictureBox
    Friend WithEvents lblBusho As AsysExtendControl.AecLabel
    Friend WithEvents txtBushoCode As AsysExtendControl.AecTextBox
    Friend WithEvents cbHaisoType As AsysExtendControl.AecComboBox
    Friend WithEvents lblHaisoType As AsysExtendControl.AecLabel
    Friend WithEvents lblPrice As AsysExtendControl.AecLabel
    Friend WithEvents txtPrice As AsysExtendControl.AecTextBox
    Friend WithEvents txtHasoDate As AsysExtendControl.AecTextBox
    Friend WithEvents txtHasoTime As AsysExtendControl.AecTextBox
    Friend WithEvents lblHasoDate As AsysExtendControl.AecLabel
    Friend WithEvents btnPBS As AsysExtendControl.AecButton
    Friend WithEvents txtSeikyuContact As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeikyuContact As AsysExtendControl.AecLabel
    Friend WithEvents txtSeikyuName3 As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeikyuName3 As AsysExtendControl.AecLabel
    Friend WithEvents txtSeikyuName2 As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeikyuName2 As AsysExtendControl.AecLabel
    Friend WithEvents txtSeikyuName1 As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeikyuName1 As AsysExtendControl.AecLabel
    Friend WithEvents txtSeikyuCode As AsysExtendControl.AecTextBox
    Friend WithEvents lblSeikyuCode As AsysExtendControl.AecLabel
    Friend WithEvents cbDeliveryType As AsysExtendControl.AecComboBox
    Friend WithEvents lblDeliveryType As AsysExtendControl.AecLabel

    'common変数
    Private _lMoskmID As Long   '申込No
    Private _bFormLoadFinish As Boolean
    Private _bLoadFirst As Boolean '初回のロードであることを示す
    Private _bUpdate As Boolean '更新(予定データの修正)であることを示す
    Private _bSave As Boolean '保存したかを示す
    Private _bPrint As Boolean '清刷依頼したかを示す
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned, and any member access before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private fDummy As frmDummy
    Private _cControlEnable As clsControlEnable
    ''' <summary>
    ''' Compile-time constant, so any limit that uses it changes only by editing this line.
    ''' </summary>
    Private Const C_RUBI_MAX As Integer = 9
    Private _sBeforeOrgaID As String      '変更前の団体ID
End Class
