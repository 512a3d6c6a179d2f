' Dialog for editing the font settings applied to strings that match a character-count rule. The
' caller fills the public fields before showing the form, and Load copies them into the controls.
' Save sets which inputs are required, validates them, and writes the control values back into the
' same fields. It then sets _bOK to True and closes. Closing by the other button leaves the fields
' untouched, so the caller should read them only when _bOK is True.
Imports AsysExtendControl

Public Class frmMasterInputFontRuleInput : Inherits AefBase

    '名刺ファイル用
    '文字数制御ルールに合致する文字列に適用するフォント         
    Public _sByte As String
    Public _sWabunSize As String
    Public _sWabunBaseLine As String
    Public _sObunSize As String
    Public _sObunBaseLine As String
    Public _sNumSize As String
    Public _sNumBaseLine As String
    Public _iHenkei As Integer      '変形適用   0:なし 1:長体 2:平体
    Public _sHenkeiRate As Integer  '変形率
    Public _sCharSpace As String    '文字間隔

    Dim _dicNotNeedInputCheckColumn As New Dictionary(Of String, String)
    ''' <summary>
    ''' Set to True only by a successful save, so the caller can tell a saved dialog from a
    ''' cancelled one.
    ''' </summary>
    Public _bOK As Boolean = False

    Private Sub frmFontRuleInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Form_Init()

    End Sub

    ''' <summary>
    ''' 画面情報を初期化する
    ''' </summary>
    Private Sub Form_Init()
        txtRuleByte.Text = _sByte
        txtWabunSize.Text = _sWabunSize
        txtWabunBaseLine.Text = _sWabunBaseLine
        txtObunSize.Text = _sObunSize
        txtObunBaseLine.Text = _sObunBaseLine
        txtNumSize.Text = _sNumSize
        txtNumBaseLine.Text = _sNumBaseLine

        ' Values other than 0, 1 or 2 leave the radio buttons in their designer state.
        If _iHenkei = 0 Then
            rbNon.Checked = True
            rbChotai.Checked = False
            rbHeitai.Checked = False
        ElseIf _iHenkei = 1 Then
            rbNon.Checked = False
            rbChotai.Checked = True
            rbHeitai.Checked = False
        ElseIf _iHenkei = 2 Then
            rbNon.Checked = False
            rbChotai.Checked = False
            rbHeitai.Checked = True
        End If

        txtHenkei.Text = CStr(_sHenkeiRate)
        txtCharSpace.Text = _sCharSpace

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        '必須入力制御

        InputNeedSetting()


        '必須入力チェック
        Dim sInputName As String = ""
        ' InputNeedSetting must run first so that txtHenkei's required flag matches the radio
        ' button chosen at click time.
        Dim bResult As Boolean
        bResult = ExistInputErrorAllControl(sInputName)     '必須エラーチェック
        If bResult Then
            ShowMessage(C_MSG_ERROR,
                        My.Resources.Msg_E_Message, sInputName)
            Exit Sub
        End If

        'ルール適用バイト数は必須入力。これは、必須ではない設定（なし・変形率）と併用されているため
        If Val(txtRuleByte.Text) <= 0 Then
            ' Val reads only the leading numeric part, so an empty or non-numeric entry gives 0
            ' and is rejected. "12abc" gives 12 and passes.
            ShowMessage(C_MSG_ERROR,
                       My.Resources.Msg_E_FontRule_RuleLengthFail)
            Exit Sub
        End If

        '画面情報を更新
        _sByte = txtRuleByte.Text
        _sWabunSize = txtWabunSize.Text
        _sWabunBaseLine = txtWabunBaseLine.Text
        _sObunSize = txtObunSize.Text
        _sObunBaseLine = txtObunBaseLine.Text
        _sNumSize = txtNumSize.Text
        _sNumBaseLine = txtNumBaseLine.Text

        ' If no button is checked, _iHenkei keeps its earlier value.
        If rbNon.Checked = True Then
            _iHenkei = 0
        End If
        If rbChotai.Checked = True Then
            _iHenkei = 1
        End If
        If rbHeitai.Checked = True Then
            _iHenkei = 2
        End If


        ' A blank rate is allowed only when "none" is chosen, and it is stored as 0.
        If txtHenkei.Text = "" Then
            _sHenkeiRate = 0
        Else
            _sHenkeiRate = CInt(txtHenkei.Text)
        End If
        _sCharSpace = txtCharSpace.Text

        _bOK = True
        Me.Close()

    End Sub


    ''' <summary>
    ''' 必須入力の設定を行う
    ''' </summary>
    Private Sub InputNeedSetting()
        ' Reset on every call so that switching back to "none" drops the requirement.
        txtHenkei.Required_Input = AecTextBox.emRequiredInput.NotRequired
        If rbNon.Checked = False Then
            txtHenkei.Required_Input = AecTextBox.emRequiredInput.Required
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
End Class
