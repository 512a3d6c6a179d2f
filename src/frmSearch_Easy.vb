' Restores the search conditions last used from Search.xml when the form loads, lets the user
' choose an order-date range, a print status and name parts, and on search turns them into a
' filter string and a fixed sort string. btnSearch_Click stores both strings in the public fields
' and sets _bOK, then writes the current control states back to the same XML section. The XML key
' constants tie saving and loading together, so a key changed on one side only is silently lost on
' the other.
Imports System.IO

Public Class frmSearch_Easy
    ' 検索条件文字列
    Public _sMakeSearchStr As String
    ''' <summary>
    ''' Filled only by btnSearch_Click; empty until the search button has been clicked at least
    ''' once.
    ''' </summary>
    Public _sMakeSortStr As String
    ' OKボタン
    Public _bOK As Boolean

    ''==========================================================
    '' XML KEY
    Private Const C_SEARCH_OrderDateAll As String = "OrderDateAll"
    ''' <summary>
    ''' Each key must be spelled the same in GetSearchStringFromXML and SaveSearchStringToXML, or a
    ''' saved value is never restored.
    ''' </summary>
    Private Const C_SEARCH_OrderDateBetween As String = "OrderDateBetween"
    Private Const C_SEARCH_OrderDateToday As String = "OrderDateToday"
    Private Const C_SEARCH_DateS As String = "DateS"
    Private Const C_SEARCH_DateE As String = "DateE"
    Private Const C_SEARCH_PrintAll As String = "PrintAll"
    Private Const C_SEARCH_PrintNot As String = "PrintNot"
    Private Const C_SEARCH_PrintDone As String = "PrintDone"
    Private Const C_SEARCH_NameSei As String = "NameSei"
    Private Const C_SEARCH_NameMei As String = "NameMei"

    Private Sub frmSearch_Easy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        clsLog.info("検索画面（簡易版） Load")
        ' Reset on every load, so it becomes True only through btnSearch_Click during this showing
        ' of the form.
        _bOK = False

        Me.GetSearchStringFromXML()

    End Sub

    '= GetSearchStringFromXML =================================================
    '*	処理概要:	
    '*	戻り値	:	なし
    '*	機能説明:   XML から問合せ情報を取得する
    '*	備考    :	なし
    '==========================================================================
    Private Sub GetSearchStringFromXML()

        ' When the file is absent the controls keep their designer state and nothing is read.
        If File.Exists("Search.xml") Then

            Dim sKeys As String = "GenkoSearch_Easy"

            Dim sErr As String = ""
            Dim sRet As Dictionary(Of String, String) = clsXML.ReadXML("Search.xml", sKeys, "", sErr)

            ' 初期化
            rbOrderDateAll.Checked = False
            rbOrderDateBetween.Checked = False
            ' Today is the fallback; the three checks below run in order, so a stored True for a
            ' later button is applied after an earlier one.
            rbOrderDateToday.Checked = True
            ' 利用中の条件をセット
            If gf_Dictionary_GetValue(sRet, C_SEARCH_OrderDateAll) = "True" Then rbOrderDateAll.Checked = True
            If gf_Dictionary_GetValue(sRet, C_SEARCH_OrderDateBetween) = "True" Then rbOrderDateBetween.Checked = True
            If gf_Dictionary_GetValue(sRet, C_SEARCH_OrderDateToday) = "True" Then rbOrderDateToday.Checked = True

            txtDateS.Text = gf_Dictionary_GetValue(sRet, C_SEARCH_DateS)
            txtDateE.Text = gf_Dictionary_GetValue(sRet, C_SEARCH_DateE)

            ' 利用中の条件をセット
            If gf_Dictionary_GetValue(sRet, C_SEARCH_PrintAll) = "True" Then rbPrintAll.Checked = True
            If gf_Dictionary_GetValue(sRet, C_SEARCH_PrintNot) = "True" Then rbPrintNot.Checked = True
            If gf_Dictionary_GetValue(sRet, C_SEARCH_PrintDone) = "True" Then rbPrintDone.Checked = True

            txtNameSei.Text = gf_Dictionary_GetValue(sRet, C_SEARCH_NameSei)

            txtNameMei.Text = gf_Dictionary_GetValue(sRet, C_SEARCH_NameMei)

        End If

    End Sub

    Private Sub txtDateS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateS.Click

        gs_Calender_DateSet(txtDateS)

    End Sub

    Private Sub txtDateE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateE.Click

        gs_Calender_DateSet(txtDateE)

    End Sub

    ' OKボタンクリック
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim sSearchStr As String = ""
        Dim sSortStr As String = ""

        ' The form is not closed here; _bOK and the two strings are set while it stays open.
        Me.MakeSearchStr(sSearchStr, sSortStr)

        Me._sMakeSearchStr = sSearchStr
        Me._sMakeSortStr = sSortStr

        Me._bOK = True

        ' Saved after the strings are built, so the next Load shows exactly the conditions that
        ' produced this search.
        Me.SaveSearchStringToXML()

    End Sub

    ' 検索文字列作成
    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)

        '-------------------------------------------------
        sSearchStr = ""
        ' Every clause is preceded by a SearchString_CombineAnd call on the accumulated string, so
        ' clauses are joined in the order written: order date, print status, surname, given name.
        ' The sort is always fixed to lMoskmID descending.
        Dim sCol As String = ""

        ' 注文日 ------------------------------------------
        sCol = "dMoskmDate"
        ' 今日
        If rbOrderDateToday.Checked = True Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_DateTime(sSearchStr, "", "", "", "", sCol, False, True)
        End If
        ' 指定
        If rbOrderDateBetween.Checked = True Then
            ' The Between clause is skipped only when both boxes are empty; with one box filled,
            ' that box is still passed with its start-of-day or end-of-day time.
            If txtDateS.Text = "" And txtDateE.Text = "" Then
            Else
                Call SearchString_CombineAnd(sSearchStr)
                Call SearchString_DateTime(sSearchStr, txtDateS.Text, "00:00:00", txtDateE.Text, "23:59:59", sCol, False, False)
            End If
        End If

        ' 印刷ステータス ----------------------------------
        sCol = "dLastPrintDate"
        ' 未印刷
        If rbPrintNot.Checked = True Then
            Call SearchString_CombineAnd(sSearchStr)
            ' Not printed is expressed as dLastPrintDate up to a fixed upper bound, with no lower
            ' bound and no negation.
            Call SearchString_DateTime(sSearchStr, "", "", "1980-01-01", "00:00:00.000", sCol, False, False)
        Else
            ' 印刷済み
            If rbPrintDone.Checked = True Then
                ' The not-printed condition negated on its own, then added: SearchString_DateTime
                ' negates all of the string it is given.
                Dim sPrinted As String = ""
                Call SearchString_DateTime(sPrinted, "", "", "1980-01-01", "00:00:00.000", sCol, True, False)
                ' The joiner is added to sSearchStr before the separately negated clause is
                ' appended, so the negation cannot reach earlier clauses.
                Call SearchString_CombineAnd(sSearchStr)
                sSearchStr = sSearchStr & sPrinted
            Else
                ' 全て
            End If
        End If

        ' 氏名 --------------------------------------------
        sCol = "sNameSei"
        ' Name filters use "like" and are added only for non-empty boxes; with both boxes empty no
        ' name clause is added.
        If txtNameSei.Text <> "" Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, sCol, "like", txtNameSei.Text, True, False)
        End If

        sCol = "sNameMei"
        If txtNameMei.Text <> "" Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, sCol, "like", txtNameMei.Text, True, False)
        End If

        '-------------------------------------------------
        sSortStr = "lMoskmID desc"

    End Sub

    ' XMLに問合せ情報を保存する
    '
    Private Sub SaveSearchStringToXML()

        ' Dictionary.Add throws on a duplicate key, so each constant may be added only once.
        Dim sRuleDic As New Dictionary(Of String, String)

        '------------------------------------------------------------
        sRuleDic.Add(C_SEARCH_OrderDateAll, CStr(rbOrderDateAll.Checked))
        sRuleDic.Add(C_SEARCH_OrderDateBetween, CStr(rbOrderDateBetween.Checked))
        sRuleDic.Add(C_SEARCH_OrderDateToday, CStr(rbOrderDateToday.Checked))
        sRuleDic.Add(C_SEARCH_DateS, txtDateS.Text)
        sRuleDic.Add(C_SEARCH_DateE, txtDateE.Text)

        sRuleDic.Add(C_SEARCH_PrintAll, CStr(rbPrintAll.Checked))
        sRuleDic.Add(C_SEARCH_PrintNot, CStr(rbPrintNot.Checked))
        sRuleDic.Add(C_SEARCH_PrintDone, CStr(rbPrintDone.Checked))

        sRuleDic.Add(C_SEARCH_NameSei, txtNameSei.Text)
        sRuleDic.Add(C_SEARCH_NameMei, txtNameMei.Text)

        ' CStr of a Boolean gives "True" or "False", which matches the = "True" tests in
        ' GetSearchStringFromXML; the section name matches the one read there.
        Call clsXML.WriteXML("Search.xml", "Search", "GenkoSearch_Easy", sRuleDic)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing leaves _bOK unchanged, so it stays False unless the search button was clicked
        ' first.
        Me.Close()
    End Sub

End Class
