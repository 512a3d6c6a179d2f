' Partial declaration of a form derived from AefBase that holds its private state fields, a fixed
' string constant and several WithEvents controls, and overrides Dispose so designer-created
' components are released before the base form cleans up.
Imports log4net
Imports AsysExtendControl
Imports AsysExtendControl.MessageBoxKey
Imports BizCardPL_Utility
Imports System.Drawing.Imaging
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

#Region "メンバー変数"
    Private _sID As String
    Private _bUpdate As Boolean
    Private mcBlock As clsMentsukeBlock
    Private cMentsukeList As clsMentsukeList
    Private _dicMentsuke As Dictionary(Of String, String)
    Private _dicMentsukeMax As Dictionary(Of String, Integer)
    Private _dicTanmenSize As Dictionary(Of String, String)
    Private _dicPaperSize As Dictionary(Of String, String)
    Private _dicSensorMark As Dictionary(Of String, String)
    Private _cMentsuke As clsDataTable
    Private _dicNotNeedInputCheckColumn As Dictionary(Of String, String)
    Private _iPicMentsukeHeight As Integer
    Private _iPicMentsukeWidth As Integer
    Private _iPicMentsukeTop As Integer
    Private _iPicMentsukeLeft As Integer

    Private Const _C_CONST_QRseal As String = "QRシール"

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit dispose call, not from finalization, and
            ' the check skips the step when no container was created.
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
    ''' WithEvents lets event handlers elsewhere in the class bind to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents lblDobuYoko As AsysExtendControl.AecLabel
    Friend WithEvents txtDobuTate7 As AsysExtendControl.AecTextBox
    Friend WithEvents lblDobuTate As AsysExtendControl.AecLabel
    Friend WithEvents cbMarkTemplate As AsysExtendControl.AecComboBox
    Friend WithEvents picMentsuke As System.Windows.Forms.PictureBox
    Friend WithEvents gbUraMentsuke As AsysExtendControl.AecGroupBox
    Friend WithEvents cbUraRotateAngle As AsysExtendControl.AecComboBox
    Friend WithEvents cbUraMentsuke As AsysExtendControl.AecComboBox
End Class
