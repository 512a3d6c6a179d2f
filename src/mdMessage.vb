''' <summary>
''' メッセージ表示
''' </summary>
''' <remarks></remarks>
Module mdMessage

    '
    ''' <include path="m" file="Captions.xml" name="C_MSG_ERROR"></include>
    Public Const C_MSG_ERROR = "E"
    '
    ''' <include path="m" file="Captions.xml" name="C_MSG_CONFIRM"></include>
    Public Const C_MSG_CONFIRM = "C"
    '
    ''' <include path="m" file="Captions.xml" name="C_MSG_INFO"></include>
    Public Const C_MSG_INFO = "I"

    ''' <include path="m" file="Message.xml" name="ShowMessage"></include>
    Function ShowMessage(ByVal sMsgID As String,
                         ByRef lstError As List(Of String)) As DialogResult
        ' Joins the lines, each followed by a line break, so {"A","B"} becomes "A", break, "B",
        ' break.
        Dim sErrorMsg As String = ""

        ShowMessage = DialogResult.None

        For i As Integer = 0 To lstError.Count - 1
            sErrorMsg = sErrorMsg + lstError(i) + vbCrLf

        Next

        ' Always shows the joined text as an error. An empty list gives "", so the other overload
        ' returns None and shows nothing.
        ShowMessage = ShowMessage(C_MSG_ERROR, sErrorMsg)
    End Function

    ' 機能      : メッセージをユーザーに知らせる
    '
    ' 返り値    :
    '
    ' 機能説明  :
    '
    ' 備考      :
    Function ShowMessage(ByVal sType As String,
                         ByVal sMessage As String,
                         Optional ByVal sRepStr01 As String = "") As DialogResult

        Dim iBtns As MessageBoxButtons
        Dim iIcon As MessageBoxIcon
        Dim sTitle As String

        sTitle = ""

        ' An empty message returns None without showing a dialog.
        If sMessage = "" Then
            Return DialogResult.None
        End If

        ' An unknown type leaves the title empty and the buttons and icon at their zero values,
        ' which give a plain OK box with no icon.
        Select Case sType

            Case C_MSG_ERROR                            'エラーの場合
                sTitle = My.Resources.Msg_Title_Error
                iBtns = MessageBoxButtons.OK
                iIcon = MessageBoxIcon.Error

            Case C_MSG_INFO                             '情報の場合
                sTitle = My.Resources.Msg_Title_Info
                iBtns = MessageBoxButtons.OK
                iIcon = MessageBoxIcon.Information

            ' Only the confirm type can return Cancel; the others return OK.
            Case C_MSG_CONFIRM                          '確認の場合
                sTitle = My.Resources.Msg_Title_Confirm
                iBtns = MessageBoxButtons.OKCancel
                iIcon = MessageBoxIcon.Question

        End Select

        '改行文字の後に置換文字を入れるため置換
        sMessage = sMessage.Replace("%RepStr01%", sRepStr01)
        ' This runs after the placeholder swap, so a "%BR%" inside `sRepStr01` also becomes a line
        ' break.
        sMessage = sMessage.Replace("%BR%", vbCrLf)

        ' Returns the button the user clicked.
        Return MessageBox.Show(sMessage, sTitle, iBtns, iIcon)

    End Function
End Module
