''' <summary>
''' A dialog for choosing a date search condition: today (captioned with the "not printed" resource
''' when built with type 1), the "then" option, or an explicit start/end range. The constructor
''' stores the type and a prior search string, and Load uses them to preselect a radio button. OK
''' validates range input, builds the display string, stores it in the public _sWhere and closes the
''' form. Close leaves _sWhere as the constructor set it, an empty string.
''' </summary>
Public Class frmSearchDate

    'タイプ(今日の意味が違う場合設定する)
    '0：Default
    '1：Today = 未出力
    Private _iDateType As Integer

    ''' <summary>
    ''' Set only by btnOK_Click. It stays empty if the form is dismissed with Close or if OK is
    ''' pressed with both range dates empty.
    ''' </summary>
    Public _sWhere As String
    ''' <summary>
    ''' Compared against the radio captions in Load to decide which option starts selected.
    ''' </summary>
    Public _sSearchStr As String

    Public Sub New(ByVal sSearchStr As String, Optional ByVal iType As Integer = 0)
        InitializeComponent()
        _iDateType = iType
        _sSearchStr = sSearchStr
        _sWhere = ""
    End Sub

    Private Sub frmSearchDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------
        '   今日の表示名を図る（未出力の場合）
        '-----------------------------------------------------------
        If _iDateType = 1 Then
            ' The caption must be replaced before the comparison below, so that a stored "not
            ' printed" string matches rbToday.
            rbToday.Text = My.Resources.Column_Search_Date_NotPrint
        End If

        ' An empty prior string defaults to today.
        If _sSearchStr = "" Then
            rbToday.Checked = True
        Else
            If _sSearchStr = rbToday.Text Then
                rbToday.Checked = True
            ElseIf _sSearchStr = rbThen.Text Then
                rbThen.Checked = True
            Else
                ' Any other non-empty string, such as a range built earlier, selects the range
                ' option. The text boxes are not refilled from it.
                rbBetween.Checked = True
            End If
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '----------------------------------------------------------------------------
        'ClickEvent   : 確定押下時処理
        '----------------------------------------------------------------------------
        Dim sTitle As String = ""

        '確定
        If rbToday.Checked = True Then
            '今日
            _sWhere = rbToday.Text
        ElseIf rbThen.Checked = True Then
            '検索時
            _sWhere = rbThen.Text

        Else
            '日付指定
            '入力チェック
            If ExistInputErrorAllControl(sTitle) = True Then
                ' On an input error the form stays open and _sWhere keeps its previous value.
                ShowMessage("E", My.Resources.Msg_E_Message, sTitle)
                Exit Sub
            End If

            '戻り値の取得
            _sWhere = GetSearchDateTimeString(txtDateS.Text, txtTimeS.Text, _
                                              txtDateE.Text, txtTimeE.Text)
        End If

        ' Reached for all three options.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both date boxes share this handler, and the sender's Name picks which box
    ''' gs_Calender_DateSet fills.
    ''' </summary>
    Private Sub Calender_Set(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateE.Click, txtDateS.Click
        Dim clickControl As AsysExtendControl.AecTextBox
        clickControl = CType(sender, AsysExtendControl.AecTextBox)

        Select Case clickControl.Name
            Case Is = "txtDateS"
                gs_Calender_DateSet(txtDateS)
            Case Is = "txtDateE"
                gs_Calender_DateSet(txtDateE)
            Case Else
                'Nop
        End Select

    End Sub

    ''' <summary>
    ''' The output shape depends on which dates are given: start only gives "start time Later", end
    ''' only gives "end time Before", and both give "start Between end". With no dates the result is
    ''' empty, and the time boxes are ignored.
    ''' </summary>
    Private Function GetSearchDateTimeString(ByVal sDateS As String, _
                                             ByVal sTimeS As String, _
                                             ByVal sDateE As String, _
                                             ByVal sTimeE As String) As String
        '----------------------------------------------------------------------------
        'Function     : GetSearchDateTimeString
        'Description  : 日付検索日表示変換文字列を実現する
        'Parameter　　：
        'sDateS      :[  I]開始日
        'sTimeS      :[  I]開始時間
        'sDateE      :[  I]終了日
        'sTimeE      :[  I]終了時間
        'Return       : 検索日表示文字列
        '----------------------------------------------------------------------------
        Dim sTemp As String = ""

        '開始日時のみが設定されている場合
        If sDateS <> "" And sDateE = "" Then
            'Y年M月D日 H時m分s秒 以降
            sTemp = sDateS & " "

            ' A missing start time becomes 00:00:00, so the range begins at the start of that day.
            If sTimeS <> "" Then
                sTemp = sTemp & sTimeS
            Else
                sTemp = sTemp & "00:00:00"
            End If

            sTemp = sTemp & " " & My.Resources.Column_Search_Date_Later
        ElseIf sDateS = "" And sDateE <> "" Then
            'Y年M月D日 H時m分s秒 以前
            sTemp = sDateE & " "

            ' A missing end time becomes 23:59:59, so the whole end day is included.
            If sTimeE <> "" Then
                sTemp = sTemp & sTimeE
            Else
                sTemp = sTemp & "23:59:59"
            End If

            sTemp = sTemp & " " & My.Resources.Column_Search_Date_Before
        ElseIf sDateS <> "" And sDateE <> "" Then
            'Y年M月D日 H時m分s秒 ～ Y年M月D日 H時m分s秒
            sTemp = sDateS & " "

            If sTimeS <> "" Then
                sTemp = sTemp & sTimeS
            Else
                sTemp = sTemp & "00:00:00"
            End If

            sTemp = sTemp & " " & My.Resources.Column_Search_Date_Between & " "

            sTemp = sTemp & sDateE & " "

            If sTimeE <> "" Then
                sTemp = sTemp & sTimeE
            Else
                sTemp = sTemp & "23:59:59"
            End If

        Else
            'Nop
        End If

        ' Returns the empty sTemp when both dates are empty.
        GetSearchDateTimeString = sTemp

    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
