' Declares the controls, private state and native entry points of the frmOutput form, which
' derives from AefBase. The label, check box and button fields are declared WithEvents, so Handles
' clauses in the class can bind to their events. The native functions exist only in builds without
' the MONO symbol.
Imports AsysExtendControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOutput
    Inherits AsysExtendControl.AefBase

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblLabelStartPosition08 As AecLabel
    Friend WithEvents lblLabelStartPosition07 As AecLabel
    Friend WithEvents lblLabelStartPosition06 As AecLabel
    Friend WithEvents lblLabelStartPosition05 As AecLabel
    Friend WithEvents lblLabelStartPosition04 As AecLabel
    Friend WithEvents lblLabelStartPosition03 As AecLabel
    Friend WithEvents lblLabelPrintComment As AecLabel
    Friend WithEvents lblLabelStartPosition02 As AecLabel
    Friend WithEvents lblStartPosition As AecLabel
    Friend WithEvents lblLabelPrintComment2 As AecLabel
    Friend WithEvents chkAddJobNo As AecCheckBox
    Friend WithEvents chkStrKPrint As AecCheckBox
    Friend WithEvents btnBenrinetPrint As AecButton

    Private _cOffset As clsDataTable
    Private _GenkoListSort As String

    Private _cPrintData As clsDataTable
    Private _lstJobSetting As List(Of String)
    Private _bCallFromList As Boolean
    Private _sEditDataNo As String
    Private _dicNotNeedInputCheckColumn As Dictionary(Of String, String)
    Private _cPatternData As clsDataTable
    Private _bPrint As Boolean
    Private _AddJobNo As Integer
    Private fDummy As frmDummy
    Private _lstButtonLocate As List(Of Integer)


#If Not MONO Then
    ''' <summary>
    ''' The _SJIS names use Alias to reach the SetBaseLine and SetEpsOffset entry points in
    ''' NEpsdll.dll, while the plain names reach the same entry points in NEpsdll_u.dll, so the name
    ''' a caller uses decides which library runs.
    ''' </summary>
    Public Declare Function SetBaseLine_SJIS Lib "NEpsdll.dll" Alias "SetBaseLine" (ByVal AdjStr As String, ByVal pfname As String) As Integer
    Public Declare Function SetEpsOffset_SJIS Lib "NEpsdll.dll" Alias "SetEpsOffset" (ByVal x As Double, ByVal Y As Double) As Integer
    Public Declare Function SetBaseLine Lib "NEpsdll_u.dll" (ByVal AdjStr As String, ByVal pfname As String) As Integer
    Public Declare Function SetEpsOffset Lib "NEpsdll_u.dll" (ByVal x As Double, ByVal Y As Double) As Integer
#End If

    ''' <summary>
    ''' The keys apply left to right and all ascend, so sMoskmKaisyaNm sorts first and lGenkoID only
    ''' breaks ties left by the other five columns.
    ''' </summary>
    Private Const C_Meisai_Sort As String = "sMoskmKaisyaNm ASC,sMoskmNameSei ASC,sMoskmNameMei ASC,sSeikyuID ASC,sHaisoID ASC,lGenkoID ASC"

End Class
