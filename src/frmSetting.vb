Imports System.ComponentModel
Imports LibBCP = BCP.Common.Library
Imports _Msg = BCP.Common.CommonConst.Message
Imports _Control = BCP.Common.UIHelper
Imports _Const = BCP.Common.CommonConst
Imports scmCom = BCP.Common
Imports System.Data.OleDb
Imports BCP.DLL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetting
    Inherits AsysExtendControl.AefBase

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so any method in this class can bind to its events with a Handles
    ''' clause, and Friend, so other code in the same assembly can reach the control too.
    ''' </summary>
    Friend WithEvents btnAllSelect As AsysExtendControl.AecButton
    ''' <summary>
    ''' Assigning a new instance to this WithEvents field moves any Handles-bound handlers onto the
    ''' new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents chkPriceTable As AsysExtendControl.AecCheckBox

    ''' <summary>再表示処理 true 実行 false 再表示しない</summary>
    ''' <remarks></remarks>
    Dim _iRefreshList As Integer

    ''' <summary>更新不要チェックカラム一覧</summary>
    ''' <remarks></remarks>
    Dim _dicNotNeedInputCheckColumn As Dictionary(Of String, String)

End Class
