' Startup logic for the normal search form. The constructor stores a display ID. The Load handler
' then fills the combo boxes with column lists and, when the PBS setting is "1" and the ID is
' "PrintHistory", removes some entries. It also lays out the date/time fields, restores saved
' conditions from the XML file or sets defaults, and finally sets the match buttons from the
' restored check boxes. The Search button validates input, builds the search and sort strings,
' stores them with _bOK = True, saves the conditions and closes the form.
Option Strict Off
Option Explicit On

Imports System.IO
Imports AsysExtendControl
Imports Microsoft.Web.WebView2.WinForms
Imports System.Windows.Forms
Imports System
Imports Microsoft.Web.WebView2.Core

Partial Public Class frmSearch_Normal
    Inherits AsysExtendControl.AefBase

    Public Sub New(sDisplayID As String)
        InitializeComponent()
        ' Load reads _sDisplayID to decide which combo entries to remove and which XML section
        ' holds the saved conditions, so it must be set here, before the form loads.
        Me._sDisplayID = sDisplayID
    End Sub

    ''' <summary>
    ''' Formの初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmSearch_Normal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call clsLog.info("検索画面（通常版） Load")

        'コンボボックスへ値をセット
        mdControlCommon.ComboBox_Set(cbBunrui1O, "tblBunrui1", "", Nothing, True)
        mdControlCommon.ComboBox_Set(cbBunrui1U, "tblBunrui1", "", Nothing, True)
        ' All three select combos are filled by the same call with the same numeric argument, so
        ' they start with identical lists.
        mdControlCommon.ComboBox_GenkoColumnSet(cbSelect1, 21L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbSelect2, 21L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbSelect3, 21L, True)
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            'BSの場合
            If Me._sDisplayID = "PrintHistory" Then
                ' Removal must come after the combos are filled, because DeleteComboItem searches
                ' the items currently in each list.
                Call DeleteComboItem(cbSelect1, "iGaijiFlg")
                Call DeleteComboItem(cbSelect1, "iErrorFlg")
                Call DeleteComboItem(cbSelect2, "iGaijiFlg")
                Call DeleteComboItem(cbSelect2, "iErrorFlg")
                Call DeleteComboItem(cbSelect3, "iGaijiFlg")
                Call DeleteComboItem(cbSelect3, "iErrorFlg")
            End If

        End If
        mdControlCommon.ComboBox_GenkoColumnSet(cbDate1, 22L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbDate2, 22L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbColumn1, 20L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbColumn2, 20L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbColumn3, 20L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbColumn4, 20L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbColumn5, 20L, True)
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            'BSの場合
            If Me._sDisplayID = "PrintHistory" Then
                Call DeleteComboItem(cbColumn1, "lOrderNo")
                Call DeleteComboItem(cbColumn1, "sShohinName")
                Call DeleteComboItem(cbColumn2, "lOrderNo")
                Call DeleteComboItem(cbColumn2, "sShohinName")
                Call DeleteComboItem(cbColumn3, "lOrderNo")
                Call DeleteComboItem(cbColumn3, "sShohinName")
                Call DeleteComboItem(cbColumn4, "lOrderNo")
                Call DeleteComboItem(cbColumn4, "sShohinName")
                Call DeleteComboItem(cbColumn5, "lOrderNo")
                Call DeleteComboItem(cbColumn5, "sShohinName")
            End If

        End If
        mdControlCommon.ComboBox_GenkoColumnSet(cbSort1, 25L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbSort2, 25L, True)
        mdControlCommon.ComboBox_GenkoColumnSet(cbSort3, 25L, True)

        'BS専用検索項目
        If gf_Config_Get(ConfigKeys.SearchGaijiExist) = "1" Then
            '外字修正チェックボックス表示
            chkGaijiExist.Visible = True
        End If

        If gf_Config_Get(ConfigKeys.Search_DateTime) = "1" Then
            '時間を「～」の下に表示
            txtTimeFrom1.Visible = True
            txtTimeFrom2.Visible = True
            txtTimeTo1.Visible = True
            txtTimeTo2.Visible = True
        Else
            ' When the time boxes stay hidden, the "～" label moves into the first time box's
            ' position and the later controls shift left. For example, if txtTimeFrom1.Left is
            ' 200, then lblBetween1 goes to 200, txtDateTo1 to 223 and chkNotOutput1 to 313.
            lblBetween1.Left = txtTimeFrom1.Left
            lblBetween2.Left = txtTimeFrom2.Left
            txtDateTo1.Left = lblBetween1.Left + 23
            txtDateTo2.Left = lblBetween2.Left + 23
            chkNotOutput1.Left = txtDateTo1.Left + 90
            chkNotOutput2.Left = txtDateTo2.Left + 90
        End If


        ' Only btnSearch_Click sets this to True, so closing the form any other way leaves it
        ' False.
        _bOK = False

        mdControlCommon.Form_HeightSizeChange(Me)

        'XMLから検索条件セット
        Call GetSearchStringFromXML()

        'ボタン設定
        Call Set_MatchButton()
    End Sub

    ''' <summary>
    ''' Removes only the first item whose sDBName matches. If nothing matches, the list is
    ''' unchanged. Every item must be a T_SEARCH, or the CType conversion fails.
    ''' </summary>
    Private Sub DeleteComboItem(ByRef cbCombo As AecComboBox, sDBName As String)
        Dim Cnt As Integer
        Dim item As mdCommon.T_SEARCH

        ' The loop bound is fixed when the loop starts, so Exit For after RemoveAt is what stops
        ' the loop from reading past the shortened list.
        For Cnt = 0 To cbCombo.Items.Count - 1
            item = CType(cbCombo.Items(Cnt), mdCommon.T_SEARCH)
            If item.sDBName = sDBName Then
                cbCombo.Items.RemoveAt(Cnt)
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' For each of the 11 checkbox/button pairs, passes 1 if the checkbox is checked and 0 if not
    ''' to Set_MatchButtonName. Load calls this after the XML restore, so the button captions
    ''' reflect the restored check states.
    ''' </summary>
    Private Sub Set_MatchButton()

        Dim MatchText As AecButton
        Dim MatchFlg As AecCheckBox
        Dim iFlg As Integer

        For KensakuNo As Integer = 1 To 11

            ' Reset on every pass so a checked box does not carry over to the next pair.
            iFlg = 0

            Select Case KensakuNo
                Case 1
                    MatchText = Me.btnMatch01
                    MatchFlg = Me.chkMatch01
                Case 2
                    MatchText = Me.btnMatch02
                    MatchFlg = Me.chkMatch02
                Case 3
                    MatchText = Me.btnMatch03
                    MatchFlg = Me.chkMatch03
                Case 4
                    MatchText = Me.btnMatch04
                    MatchFlg = Me.chkMatch04
                Case 5
                    MatchText = Me.btnMatch05
                    MatchFlg = Me.chkMatch05
                Case 6
                    MatchText = Me.btnMatch06
                    MatchFlg = Me.chkMatch06
                Case 7
                    MatchText = Me.btnMatch07
                    MatchFlg = Me.chkMatch07
                Case 8
                    MatchText = Me.btnMatch08
                    MatchFlg = Me.chkMatch08
                Case 9
                    MatchText = Me.btnMatch09
                    MatchFlg = Me.chkMatch09
                Case 10
                    MatchText = Me.btnMatch10
                    MatchFlg = Me.chkMatch10
                Case 11
                    MatchText = Me.btnMatch11
                    MatchFlg = Me.chkMatch11
            End Select

            If MatchFlg.Checked Then
                iFlg = 1
            End If
            Call Set_MatchButtonName(iFlg, MatchText)

        Next

    End Sub

    ''' <summary>
    ''' 初期表示処理
    ''' </summary>
    Private Sub GetSearchStringFromXML()

        ' With no XML file, the method returns before the defaults below are applied, so the
        ' combos keep whatever Load put in them.
        If File.Exists(mdCommon.Xml_FileName) = False Then Exit Sub

        ' The section name joins a fixed prefix and the display ID. For example, "PrintHistory"
        ' reads the section "GenkoSearch_NormalPrintHistory", so each display keeps its own saved
        ' conditions.
        Dim ItemDictionary As Dictionary(Of String, String) = clsXML.ReadXML(mdCommon.Xml_FileName, "GenkoSearch_Normal" & Me._sDisplayID, "", "")
        ' An empty section means nothing has been saved for this display yet, so four combos get
        ' default column names instead.
        If ItemDictionary.Count = 0 Then
            '初期値セット

            '注文日
            cbDate1.Text = "注文日"

            '刷面
            cbSelect1.Text = "刷面"

            '(おもて)姓
            cbColumn1.Text = "(おもて)姓"

            '(おもて)名
            cbColumn2.Text = "(おもて)名"

            Exit Sub
        End If

        ' When saved values exist, they are applied to the form's controls instead of the
        ' defaults.
        SetFormControl(ItemDictionary, Nothing)
        Exit Sub

    End Sub

    ''' <summary>
    ''' 日付クリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtDate_Click(sender As Object, e As EventArgs) Handles txtDateFrom1.Click, txtDateFrom2.Click, txtDateTo1.Click, txtDateTo2.Click


        ' This handler is wired only to the four date text boxes. The control's name picks which
        ' box the calendar writes its date into.
        Dim txtDate As AecTextBox = CType(sender, AecTextBox)

        Select Case txtDate.Name

            Case "txtDateFrom1"
                Call mdCommon.gs_Calender_DateSet(txtDateFrom1)

            Case "txtDateFrom2"
                Call mdCommon.gs_Calender_DateSet(txtDateFrom2)

            Case "txtDateTo1"
                Call mdCommon.gs_Calender_DateSet(txtDateTo1)

            Case "txtDateTo2"
                Call mdCommon.gs_Calender_DateSet(txtDateTo2)

        End Select

    End Sub

    ''' <summary>
    ''' 【検索】クリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim sMsg As String = ""
        ' Input is checked first. On error, a message is shown and the form stays open with _bOK
        ' still False.
        If MyBase.ExistInputErrorAllControl(sMsg) Then
            mdMessage.ShowMessage("E", My.Resources.Resources.Msg_E_Message, sMsg)
            Exit Sub
        End If
        Dim sMakeSearchStr As String = ""
        Dim sMakeSortStr As String = ""
        ' Both strings start empty and are passed to MakeSearchStr. Whatever they hold after the
        ' call is copied into the fields the caller reads.
        Call MakeSearchStr(sMakeSearchStr, sMakeSortStr)
        _sMakeSearchStr = sMakeSearchStr
        _sMakeSortStr = sMakeSortStr
        ' _bOK is set before the save and close, which marks this closing as a confirmed search.
        _bOK = True
        ' Saving here means the next open of the same display ID restores these conditions through
        ' GetSearchStringFromXML.
        Call SaveSearchStringToXML()
        Me.Close()

    End Sub

End Class
