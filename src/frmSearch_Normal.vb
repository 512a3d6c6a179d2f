' Declares the designer-generated part of a search form that derives from AefBase. It holds the
' form's component container, the extended button, check box and text box controls, and public
' fields for a search string, a sort string, an OK flag and a display ID. Dispose frees the
' container's components before handing off to the base class.
Imports AsysExtendControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSearch_Normal
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when disposing the components container
        ' throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer path.
            ' The container stays Nothing when the designer put no components in it, so the check
            ' skips that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers for these controls be wired with Handles clauses.
    ''' </summary>
    Friend WithEvents btnMatch04 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch03 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch02 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch01 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch11 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch10 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch09 As AsysExtendControl.AecButton
    Friend WithEvents chkEmptyData5 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkEmptyData4 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkEmptyData3 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkEmptyData2 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkEmptyData1 As AsysExtendControl.AecCheckBox
    Friend WithEvents btnMatch08 As AsysExtendControl.AecButton
    Friend WithEvents btnMatch07 As AsysExtendControl.AecButton
    Friend WithEvents chkMatch11 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch10 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch09 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch08 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch07 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch01 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch02 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch03 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch06 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch05 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkMatch04 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkGaijiExist As AsysExtendControl.AecCheckBox
    Friend WithEvents chkNot5 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkNot4 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkNot3 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkNot2 As AsysExtendControl.AecCheckBox
    Friend WithEvents chkNot1 As AsysExtendControl.AecCheckBox
    ''' <summary>
    ''' The time text boxes come in two From/To pairs, numbered 1 and 2.
    ''' </summary>
    Friend WithEvents txtTimeTo2 As AsysExtendControl.AecTextBox
    Friend WithEvents txtTimeFrom2 As AsysExtendControl.AecTextBox
    Friend WithEvents txtTimeTo1 As AsysExtendControl.AecTextBox
    Friend WithEvents txtTimeFrom1 As AsysExtendControl.AecTextBox

    'クライアント指定条件
    Public _sMakeSearchStr As String
    ''' <summary>
    ''' As plain public fields, the strings read as Nothing and _bOK reads as False until something
    ''' assigns them.
    ''' </summary>
    Public _sMakeSortStr As String

    'OK/中止設定
    Public _bOK As Boolean

    '表示No
    Public _sDisplayID As String

End Class
