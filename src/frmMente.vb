' Maintenance screen that drives batch conversions from buttons: database tables through
' TableConvert, folders of files through FileConvert, Shift-JIS text files to the configured
' character code, and pattern folders through DTF.exe. The Load handler fills the three combo
' boxes, and their selected text later decides what each button does. Every conversion routine
' gets txtResult so it can report progress there. The reference buttons only fill the folder text
' boxes; the conversion buttons read those boxes again on each click.
Imports AsysExtendControl

Public Class frmMente
    Private Sub frmMente_Load(sender As Object, e As EventArgs) Handles Me.Load

        '----------------------------------------------------
        'ファイル変換コンボボックスの項目設定
        '----------------------------------------------------
        cmbFileType.Items.Clear()
        ' The item text here is what btnFileConvert_Click passes to FileConvert as the conversion
        ' type, so these strings must match what FileConvert expects.
        cmbFileType.Items.Add("FTF")
        cmbFileType.Items.Add("Image")
        cmbFileType.Items.Add("パターン")
        cmbFileType.Items.Add("フォントルール")
        cmbFileType.Items.Add("面付、字取")
        cmbFileType.Items.Add("外字画像")

        '----------------------------------------------------
        'テーブルコンボボックスの項目設定
        '----------------------------------------------------
        cbTable.Items.Clear()
        ' These entries are matched word for word by the Select Case in btnDBConvert_Click; a new
        ' item needs a matching Case there or clicking the button does nothing.
        cbTable.Items.Add("ALL")
        cbTable.Items.Add("tblAddress")
        cbTable.Items.Add("tblBunrui1")
        cbTable.Items.Add("tblBunrui2")
        cbTable.Items.Add("tblCSVImportDef")
        cbTable.Items.Add("tblGaiji")
        cbTable.Items.Add("tblGenko")
        cbTable.Items.Add("tblGenkoGaiji")
        cbTable.Items.Add("tblMentsuke")
        cbTable.Items.Add("tblMoskm")
        cbTable.Items.Add("tblPartsFile")
        cbTable.Items.Add("tblPattern")
        cbTable.Items.Add("tblSeisakuTanto")
        cbTable.Items.Add("tblInyo")
        cbTable.Items.Add("tblOffset")
        cbTable.Items.Add("tblRireki")
        ' The two EPOCH tables can be picked only when the PBS config value is exactly "1". "ALL"
        ' never converts them, so each must be run on its own.
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            cbTable.Items.Add("tblEPOCH")
            cbTable.Items.Add("tblEPOCHGenko")
        End If

        '----------------------------------------------------
        'ファイル文字コードコンボボックスの項目設定
        '----------------------------------------------------
        cmbExt.Items.Clear()
        ' The selected extension limits which files btnCharCodeConvert_Click collects, and it is
        ' also echoed in the start and end messages.
        cmbExt.Items.Add(".DTF")
        cmbExt.Items.Add(".LOF")
        cmbExt.Items.Add(".JTF")

    End Sub

    Private Sub btnDBConvert_Click(sender As Object, e As EventArgs) Handles btnDBConvert.Click

        ' An empty folder here makes the tblOffset conversion skip silently, both alone and under
        ' "ALL".
        Dim str_bcpw_folder As String = txtFolderbcpwini.Text

        '----------------------------------------------------
        '接続文字列生成
        '----------------------------------------------------
        Dim str_Connection As String
        Dim b_NotOutputLog As Boolean = True
        Dim b_SpaceCut As Boolean = False

        ' The flag passed to TableConvert is the inverse of the check box: checked sends False,
        ' unchecked sends True.
        If chkNotOutputLog.Checked = True Then b_NotOutputLog = False
        If chkSpaceCut.Checked = True Then b_SpaceCut = True

        '（接続文字列）
        'ODBCドライバを使用する方法：
        str_Connection = "PROVIDER=MSDASQL;" &
                           "DRIVER={SQL Server};" &
                           "SERVER=" & txtServer.Text & ";" &
                           "DATABASE=" & txtDatabase.Text & ";" &
                           "UID=" & txtID.Text & ";" &
                           "PWD=" & txtPassword.Text & ";" &
                           "MultipleActiveResultSets=True"

        '----------------------------------------------------
        '接続文字列設定
        '----------------------------------------------------
        gs_Set_ConnectionString(str_Connection)

        'DB変換実行
        Select Case cbTable.Text
            ' The calls run in this fixed order, one after another. tblGenko is the source for
            ' three targets (tblGenko, tblGenkoGaiji and, after tblPattern's own source,
            ' tblPattern), so tblPattern is converted twice.
            Case "ALL"
                TableConvert(Me, txtResult, "tblAddress", "tblAddress", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblPtnBunrui", "tblBunrui1", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblMskBusyo", "tblBunrui2", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblCSVSetup", "tblCSVImportDef", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblGaiji", "tblGaiji", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblGenko", "tblGenko", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblGenko", "tblGenkoGaiji", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblMentsuke", "tblMentsuke", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblMoskm", "tblMoskm", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblPartsFile", "tblPartsFile", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblPattern", "tblPattern", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblGenko", "tblPattern", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblTanto", "tblSeisakuTanto", "", b_NotOutputLog, b_SpaceCut)
                ' tblInyo, tblOffset and tblRireki get an empty source table name; only tblOffset
                ' also receives a folder.
                TableConvert(Me, txtResult, "", "tblInyo", "", b_NotOutputLog, b_SpaceCut)
                If str_bcpw_folder <> "" Then
                    TableConvert(Me, txtResult, "", "tblOffset", str_bcpw_folder, b_NotOutputLog, b_SpaceCut)
                End If
                TableConvert(Me, txtResult, "", "tblRireki", "", b_NotOutputLog, b_SpaceCut)
            ' Each single-table case repeats the matching call from "ALL" with the same source and
            ' target names, so a change to one mapping must be made in both places.
            Case "tblAddress"
                TableConvert(Me, txtResult, "tblAddress", "tblAddress", "", b_NotOutputLog, b_SpaceCut)
            Case "tblBunrui1"
                TableConvert(Me, txtResult, "tblPtnBunrui", "tblBunrui1", "", b_NotOutputLog, b_SpaceCut)
            Case "tblBunrui2"
                TableConvert(Me, txtResult, "tblMskBusyo", "tblBunrui2", "", b_NotOutputLog, b_SpaceCut)
            Case "tblCSVImportDef"
                TableConvert(Me, txtResult, "tblCSVSetup", "tblCSVImportDef", "", b_NotOutputLog, b_SpaceCut)
            Case "tblGaiji"
                TableConvert(Me, txtResult, "tblGaiji", "tblGaiji", "", b_NotOutputLog, b_SpaceCut)
            Case "tblGenko"
                TableConvert(Me, txtResult, "tblGenko", "tblGenko", "", b_NotOutputLog, b_SpaceCut)
            Case "tblGenkoGaiji"
                TableConvert(Me, txtResult, "tblGenko", "tblGenkoGaiji", "", b_NotOutputLog, b_SpaceCut)
            Case "tblMentsuke"
                TableConvert(Me, txtResult, "tblMentsuke", "tblMentsuke", "", b_NotOutputLog, b_SpaceCut)
            Case "tblMoskm"
                TableConvert(Me, txtResult, "tblMoskm", "tblMoskm", "", b_NotOutputLog, b_SpaceCut)
            Case "tblPartsFile"
                TableConvert(Me, txtResult, "tblPartsFile", "tblPartsFile", "", b_NotOutputLog, b_SpaceCut)
            Case "tblPattern"
                TableConvert(Me, txtResult, "tblPattern", "tblPattern", "", b_NotOutputLog, b_SpaceCut)
                TableConvert(Me, txtResult, "tblGenko", "tblPattern", "", b_NotOutputLog, b_SpaceCut)
            Case "tblSeisakuTanto"
                TableConvert(Me, txtResult, "tblTanto", "tblSeisakuTanto", "", b_NotOutputLog, b_SpaceCut)
            Case "tblInyo"
                TableConvert(Me, txtResult, "", "tblInyo", "", b_NotOutputLog, b_SpaceCut)
            Case "tblOffset"
                If str_bcpw_folder <> "" Then
                    TableConvert(Me, txtResult, "", "tblOffset", str_bcpw_folder, b_NotOutputLog, b_SpaceCut)
                End If
            Case "tblRireki"
                TableConvert(Me, txtResult, "", "tblRireki", "", b_NotOutputLog, b_SpaceCut)
            ' Text that matches no Case, such as an empty selection, falls through and no
            ' conversion runs.
            Case "tblEPOCH"
                TableConvert(Me, txtResult, "tblEPOCH", "tblEPOCH", "", b_NotOutputLog, b_SpaceCut)
            Case "tblEPOCHGenko"
                TableConvert(Me, txtResult, "tblEPOCHGenko", "tblEPOCHGenko", "", b_NotOutputLog, b_SpaceCut)
        End Select

    End Sub

    Private Sub btnFileConvert_Click(sender As Object, e As EventArgs) Handles btnFileConvert.Click

        Dim str_ConvertType As String = cmbFileType.Text
        Dim str_Folder As String = txtFolder.Text

        ' The conversion starts only when both a type and a folder are given; otherwise the click
        ' does nothing and writes no message.
        If str_ConvertType <> "" And str_Folder <> "" Then
            FileConvert(Me, txtResult, str_ConvertType, str_Folder, -1)
        End If

    End Sub

    Private Sub btnCharCodeConvert_Click(sender As Object, e As EventArgs) Handles btnCharCodeConvert.Click

        Dim lis_All_File_List As New List(Of String)
        Dim tmpBuff As New List(Of String)
        Dim CharCode As String

        txtResult.AppendText(cmbExt.Text & "　変換開始" & vbNewLine)
        txtResult.Update()

        ' Collects every file under the chosen folder that has the selected extension; the
        ' remaining arguments are passed to gf_File_GetFolderAllFile unchanged.
        lis_All_File_List = gf_File_GetFolderAllFile(txtFolderCharCode.Text, cmbExt.Text, True, False, False, Nothing)

        For i = 0 To lis_All_File_List.Count - 1

            ' Each file's encoding is checked first, so a file already in another encoding is not
            ' read as Shift-JIS and damaged.
            CharCode = gf_File_CharCodeJudge(lis_All_File_List(i))

            ' A file that is not judged Shift-JIS is left untouched and nothing is logged for it.
            If CharCode <> "Shift-JIS" Then

            Else
                ' The file is read as Shift-JIS into tmpBuff and saved over itself in the encoding
                ' named by the CharCode config value. tmpBuff is the same list for every file.
                gf_TextFile_Open(lis_All_File_List(i), tmpBuff, "Shift-JIS")
                gf_TextFile_Save(lis_All_File_List(i), tmpBuff, False, gf_Config_Get(ConfigKeys.CharCode), False)
            End If

        Next

        txtResult.AppendText(cmbExt.Text & "　変換終了" & vbNewLine)

    End Sub


    '参照ボタン押下
    Private Sub btnReferenceFolder_Click(sender As Object, e As EventArgs) Handles btnReferenceFolder.Click
        Dim cancel As Boolean = False
        ' The cancel flag is not checked afterwards, so the text box always takes whatever the
        ' dialog returns.
        txtFolder.Text = gf_Dialog_FolderSelect("", False, cancel)

    End Sub

    '参照ボタン押下
    Private Sub txtReferenceFolderbcpw_Click(sender As Object, e As EventArgs) Handles txtReferenceFolderbcpw.Click
        Dim cancel As Boolean = False
        txtFolderbcpwini.Text = gf_Dialog_FolderSelect("", False, cancel)

    End Sub

    '参照ボタン押下
    Private Sub btnReferenceCharCodeFolder_Click(sender As Object, e As EventArgs) Handles btnReferenceCharCodeFolder.Click
        Dim cancel As Boolean = False
        txtFolderCharCode.Text = gf_Dialog_FolderSelect("", False, cancel)

    End Sub

    '参照ボタン押下
    Private Sub btnReferencePatternFrom_Click(sender As Object, e As EventArgs) Handles btnReferencePatternFrom.Click

        Dim cancel As Boolean = False
        txtPatternFolderFrom.Text = gf_Dialog_FolderSelect("", False, cancel)
    End Sub

    '参照ボタン押下
    Private Sub btnReferencePatternTo_Click(sender As Object, e As EventArgs) Handles btnReferencePatternTo.Click

        Dim cancel As Boolean = False
        txtPatternFolderTo.Text = gf_Dialog_FolderSelect("", False, cancel)

    End Sub

    Private Sub btnPatternConvert_Click(sender As Object, e As EventArgs) Handles btnPatternConvert.Click

        ' Builds the DTF.exe command line as "/ls source destination". For example, C:\In and
        ' D:\Pattern Out give /ls C:\In "D:\Pattern Out".
        Dim exepParam As String = "/ls " & QuoteArg(txtPatternFolderFrom.Text) & " " & QuoteArg(txtPatternFolderTo.Text)
        ' The three Boolean arguments are passed to ProcessStart as they stand. The folders are
        ' not checked for being empty before the program is launched.
        ProcessStart("DTF.exe", exepParam, False, False, True)

    End Sub

    'スペースを含むパスを引用符で囲む
    Private Function QuoteArg(ByVal str_Path As String) As String
        ' Only a space causes quoting, and quotes already inside the path are not escaped. For
        ' example, C:\My Data becomes "C:\My Data", while C:\Data is returned unchanged.
        If str_Path.Contains(" ") Then Return """" & str_Path & """"
        Return str_Path
    End Function

End Class
