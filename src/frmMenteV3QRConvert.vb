' Converts the QR code settings in pattern XML files into one SQL script of update statements for
' tblPattern. The Run button checks the two folder fields. QRQueryMake then collects the
' qr_pattern_*.xml files, reads each one through GetPatternXML into tQR rows, and calls GetQRValue
' six times to pick QR numbers 1 to 3 on print sides 0 and 1. QRQueryMakeLine turns those six
' tQRValue slots into at most one update per print side, and QRQueryMake writes them to
' tblPattern_update.sql in the output folder. ConvQRType and QRColumnConv translate type and
' column names along the way.
Imports System.IO
Imports System.Text

Public Class frmMenteV3QRConvert

    ''' <summary>
    ''' Holds the text of one rowdata element from a pattern XML. A field is Nothing when its
    ''' element is absent, because converting a missing XElement to String yields Nothing.
    ''' </summary>
    Private Structure tQR
        Dim sprintside As String        '印刷面
        Dim spatternid As String        'パターンID
        Dim sgenkoid As String          '原稿ID
        Dim svalue As String            '値
        Dim sqrtype As String           'QRタイプ（旧）
        Dim sselvalue As String         '選択値
        Dim sno As String               'QRNo
        Dim sname As String             'QR名
        Dim scolor As String            'QRカラー
        Dim stype As String             'QRタイプ
    End Structure

    ''' <summary>
    ''' Holds the converted settings for one QR slot, identified by QR number and print side. A slot
    ''' with no matching row keeps every field as Nothing, and QRQueryMakeLine treats that as
    ''' nothing to write.
    ''' </summary>
    Private Structure tQRValue
        Dim sQRNo As String         'QRNo
        Dim sSide As String         '印刷面
        Dim sQR As String           '埋め込み内容
        Dim sQRColumn As String     '対象カラム
        Dim sQRMemo As String       '付随情報
        Dim sQRColor As String      'QRカラー
    End Structure

    Private Const SQL_DIR As String = "SQL"
    Private Const V3_QRDIR As String = "C:\BizCard\UserDef\QRCODE"
    ''' <summary>
    ''' Begins with a backslash because it is appended directly to the output folder text, e.g.
    ''' C:\out gives C:\out\tblPattern_update.sql.
    ''' </summary>
    Private Const SQL_FILE As String = "\tblPattern_update.sql"
    ''' <summary>
    ''' The V3 type names are matched exactly in ConvQRType, and the V5 names are the values written
    ''' into the sQR columns.
    ''' </summary>
    Private Const V3_QRTYPE_PhoneBook As String = "電話帳登録"
    Private Const V3_QRTYPE_BookMark As String = "ブックマーク登録"
    Private Const V3_QRTYPE_Memo As String = "メモ"
    Private Const V3_QRTYPE_Line As String = "LINE"
    Private Const V5_QRTYPE_Contact As String = "連絡先"
    Private Const V5_QRTYPE_URL As String = "URL"
    Private Const V5_QRTYPE_Memo As String = "メモ"
    Private Const V5_QRTYPE_Line As String = "LINE"

    Private Sub frmMenteV3QRConvert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AectxtV3QRDir.Text = V3_QRDIR
        ' The default output folder is the SQL subfolder appended to the value returned by
        ' gf_FileFolder_Get. The folder itself is created only when Run is pressed.
        Me.AectxtSQL.Text = gf_FileFolder_Get("CurrentPath", False) & SQL_DIR
    End Sub

    Private Sub AecbtnRun_Click(sender As Object, e As EventArgs) Handles AecbtnRun.Click
        Dim bRet As Boolean = False

        '画面の全コントロールを不能に
        Call AllControlEnable(False)

        '入力チェック(必須項目・正しい値が入っているか)
        bRet = InputCheck()
        ' Controls must be re-enabled on this early exit too, otherwise the form stays locked
        ' after a validation error.
        If bRet = False Then Call AllControlEnable(True) : Exit Sub

        clsLog.info("Me.AectxtV3QRDir.Text=" & Me.AectxtV3QRDir.Text)
        clsLog.info("Me.AectxtSQL.Text=" & Me.AectxtSQL.Text)

        ' The result is not checked here because QRQueryMake shows its own error messages.
        ' Controls are re-enabled either way.
        bRet = QRQueryMake(Me.AectxtV3QRDir.Text, Me.AectxtSQL.Text)

        Call AllControlEnable(True)
    End Sub

    Private Sub AebtnEnd_Click(sender As Object, e As EventArgs) Handles AebtnEnd.Click
        Close()
    End Sub

    Private Sub AecbtnV3QRDir_Click(sender As Object, e As EventArgs) Handles AecbtnV3QRDir.Click
        Dim sDir As String

        sDir = gf_Dialog_FolderSelect(Me.AectxtV3QRDir.Text, False, False)
        ' An empty result leaves the current text unchanged.
        If sDir <> "" Then Me.AectxtV3QRDir.Text = sDir
    End Sub

    Private Sub AecbtnSQL_Click(sender As Object, e As EventArgs) Handles AecbtnSQL.Click
        Dim sDir As String

        sDir = gf_Dialog_FolderSelect(Me.AectxtSQL.Text, False, False)
        If sDir <> "" Then Me.AectxtSQL.Text = sDir
    End Sub

    ''' <summary>
    ''' Returns True only when both folder fields contain non-blank text. On the first failure it
    ''' shows a message, moves focus to that field and stops, so at most one error appears per
    ''' click.
    ''' </summary>
    Private Function InputCheck() As Boolean
        InputCheck = False

        Dim sMsg As String = ""

        If Me.AectxtV3QRDir.Text.Trim.Equals("") = True Then
            sMsg = "「" & Me.AeclblV3QRDir.Text & "」は必須項目です。"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Me.AectxtV3QRDir.Focus()
            Exit Function
        End If

        If Me.AectxtSQL.Text.Trim.Equals("") = True Then
            sMsg = "「" & Me.AeclblSQL.Text & "」は必須項目です。"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Me.AectxtSQL.Focus()
            Exit Function
        End If

        InputCheck = True
    End Function

    ''' <summary>
    ''' Only the form's direct child controls are toggled; controls inside a container follow their
    ''' parent's Enabled state.
    ''' </summary>
    Private Sub AllControlEnable(bEnable As Boolean)
        Dim c As Control

        For Each c In Me.Controls
            c.Enabled = bEnable
        Next c
    End Sub

    ''' <summary>
    ''' Returns True only when the SQL file was written completely, and any failure shows a message
    ''' and leaves it False. The output file is opened once, and each pattern contributes zero, one
    ''' or two lines.
    ''' </summary>
    Private Function QRQueryMake(sQRPatternDir As String, sSQLOutDir As String)
        clsLog.info("Start-----")
        Dim sMsg As String = ""

        QRQueryMake = False

        'QRパターンフォルダ・XMLファイル一覧取得
        If sQRPatternDir.Length = 0 Then
            sMsg = "対象パターンフォルダが未指定"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        If sSQLOutDir.Length = 0 Then
            sMsg = "出力先フォルダが未指定"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        If Directory.Exists(sQRPatternDir) = False Then
            MsgBox("QRフォルダが見つかりません", MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        ' Only files directly in the folder are searched; subfolders are not included.
        Dim sPatternFile() As String = Directory.GetFiles(sQRPatternDir, "qr_pattern_*.xml")
        Dim sQRFile() As String = Nothing

        Dim lIdx As Long = -1
        Dim lLoop As Long = 0

        'パターンXMLのみ対象(@がファイル名に含まれているものは破棄)
        For lLoop = 0 To sPatternFile.Count - 1
            ' The check runs on the file name only, so an @ in the folder name is ignored.
            If Path.GetFileName(sPatternFile(lLoop)).Contains("@") Then Continue For

            lIdx += 1
            ' The kept list grows by one element at a time, so lIdx is always its last index. It
            ' stays Nothing when no file qualifies.
            ReDim Preserve sQRFile(lIdx)
            sQRFile(lIdx) = sPatternFile(lLoop)
        Next lLoop

        ' An empty array lets the later loop run zero times instead of failing on Nothing. The SQL
        ' file is still created, with no lines.
        If sQRFile Is Nothing Then sQRFile = New String() {}

        'SQLファイル出力先フォルダ作成
        Try
            Directory.CreateDirectory(sSQLOutDir)
        Catch ex As Exception
            sMsg = "出力先フォルダの作成失敗[" & ex.Message & "]"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            clsLog.info(ex.Message)

            Exit Function
        End Try

        'sPatternFIleの数(QRXMLファイル数)分処理する
        Dim sOutFile As String = sSQLOutDir & SQL_FILE

        clsLog.info("sOutFile=" & sOutFile)

        Try
            ' False overwrites any existing file, so each run replaces the previous script rather
            ' than appending to it.
            Using sw As New StreamWriter(sOutFile, False) 'UTF-8

                Dim ltQR() As tQR = Nothing

                For lLoop = 0 To sQRFile.Count - 1
                    ' Cleared per file so rows from the previous pattern never carry over, because
                    ' GetPatternXML grows this array with ReDim Preserve.
                    ltQR = Nothing

                    'QRXMLファイルの中身をQRパターンに従って再度構築(一旦ちゃんと読めることを信じて処理する(ダメそうならその前にforeachして再構築))
                    'パターンXMLの中身の配列を取得
                    GetPatternXML(sQRFile(lLoop), ltQR)
                    ' A file with no rowdata, or one that failed before its first rowdata, leaves
                    ' ltQR Nothing and is skipped. Its error, if any, was already shown inside
                    ' GetPatternXML.
                    If ltQR Is Nothing Then Continue For
                    If ltQR.Count() = 0 Then
                        Continue For
                    End If

                    ' Six slots, indices 0 to 5: QR numbers 1 to 3 on side 0, then 1 to 3 on side
                    ' 1. This order decides the field order inside each update.
                    Dim ltQRValue(5) As tQRValue

                    '印刷面0番目の1枚目
                    GetQRValue(ltQR, ltQRValue(0), "1", "0")

                    '印刷面0番目の2枚目
                    GetQRValue(ltQR, ltQRValue(1), "2", "0")

                    '印刷面0番目の3枚目
                    GetQRValue(ltQR, ltQRValue(2), "3", "0")

                    '印刷面1番目の1枚目
                    GetQRValue(ltQR, ltQRValue(3), "1", "1")

                    '印刷面1番目の2枚目
                    GetQRValue(ltQR, ltQRValue(4), "2", "1")

                    '印刷面1番目の3枚目
                    GetQRValue(ltQR, ltQRValue(5), "3", "1")

                    Dim sOMTQuery As String = ""
                    Dim sURAQuery As String = ""

                    'QRXMLファイル-->SQL文作成
                    QRQueryMakeLine(
                        sQRFile(lLoop),
                        sSQLOutDir,
                        ltQRValue,
                        sOMTQuery,
                        sURAQuery
                    )

                    ' An empty string means that side had no usable QR or the pattern ID could not
                    ' be parsed, so no line is written.
                    If sOMTQuery.Length > 0 Then sw.WriteLine(sOMTQuery)
                    If sURAQuery.Length > 0 Then sw.WriteLine(sURAQuery)
                Next lLoop

            End Using
        Catch ex As Exception
            sMsg = "SQLファイルの出力失敗[" & ex.Message & "]"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            clsLog.info(ex.Message)

            Exit Function
        End Try

        QRQueryMake = True
        clsLog.info("E n d-----")
    End Function

    ''' <summary>
    ''' Fills ltQR with one element per rowdata under document/data, in file order. Returns False on
    ''' an empty path, an unsupported encoding or a load error, but the caller looks only at ltQR.
    ''' </summary>
    Private Function GetPatternXML(
            sFile As String,
            ByRef ltQR As tQR()
        ) As Boolean
        clsLog.info("sFile=" & sFile)
        GetPatternXML = False

        Dim sMsg As String = ""

        If sFile.Length = 0 Then
            Exit Function
        End If

        Dim enc As Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        ' Only the results Shift-JIS and UTF8 are accepted. Shift_JIS is the default encoding and
        ' is replaced only for UTF8.
        Dim sCharCode As String = gf_File_CharCodeJudge(sFile)

        Select Case sCharCode
            Case "Shift-JIS"
                clsLog.info("使用文字コード[SJIS]")
            Case "UTF8"
                enc = System.Text.Encoding.UTF8
                clsLog.info("使用文字コード[UTF-8]")
            Case Else
                sMsg = "対象XMLで使用されている文字コードには対応していません。[" & sFile & "][" & sCharCode & "]"
                MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
                clsLog.Err(sMsg, Nothing)
                Exit Function
        End Select

        Dim lIdx As Long = -1

        Try
            Dim xmlDOC As XDocument
            ' The StreamReader decodes the text with the encoding chosen above, so the encoding
            ' named in the XML declaration is not used for decoding.
            Using sr As New StreamReader(sFile, enc)
                xmlDOC = XDocument.Load(sr)
            End Using
            ' If document or data is missing, Element returns Nothing and the next access throws,
            ' which lands in the Catch below.
            Dim xmlDocum As XElement = xmlDOC.Element("document")
            Dim xmlData As XElement = xmlDocum.Element("data")

            For Each xmlRowdata As XElement In xmlData.Elements("rowdata")
                lIdx += 1

                ReDim Preserve ltQR(lIdx)
                ltQR(lIdx).sprintside = xmlRowdata.Element("printside")
                ltQR(lIdx).spatternid = xmlRowdata.Element("patternid")
                ltQR(lIdx).sgenkoid = xmlRowdata.Element("genkoid")
                ltQR(lIdx).svalue = xmlRowdata.Element("value")
                ltQR(lIdx).sqrtype = xmlRowdata.Element("qrtype")
                ltQR(lIdx).sselvalue = xmlRowdata.Element("selvalue")
                ltQR(lIdx).sno = xmlRowdata.Element("no")
                ltQR(lIdx).sname = xmlRowdata.Element("name")
                ltQR(lIdx).scolor = xmlRowdata.Element("color")
                ltQR(lIdx).stype = xmlRowdata.Element("type")
            Next
        Catch ex As Exception
            sMsg = "対象XMLの読み込みに失敗しました。[" & sFile & "][" & ex.Message & "]"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            clsLog.Err(sMsg, Nothing)
            Exit Function
        End Try

        GetPatternXML = True
    End Function

    ''' <summary>
    ''' Copies the first row whose no and printside equal sQRNo and sSide into ltQRValue, and later
    ''' duplicates are ignored. With no match ltQRValue is left untouched, which for a fresh array
    ''' element means all fields stay Nothing.
    ''' </summary>
    Private Function GetQRValue(
                    ltQR As tQR(),
                    ByRef ltQRValue As tQRValue,
                    sQRNo As String,
                    sSide As String) As Boolean
        Dim lLoop As Long = 0

        For lLoop = 0 To ltQR.Count - 1
            If ltQR(lLoop).sno = sQRNo And
               ltQR(lLoop).sprintside = sSide Then
                ltQRValue.sQRNo = sQRNo
                ltQRValue.sSide = sSide
                ' An unknown type becomes an empty string, and QRQueryMakeLine then skips the slot
                ' even though a row matched.
                ltQRValue.sQR = ConvQRType(ltQR(lLoop).stype)
                ltQRValue.sQRColor = ltQR(lLoop).scolor
                ltQRValue.sQRColumn = ""
                ltQRValue.sQRMemo = ""

                ' Contact QRs take no column or memo, so both stay empty. For example, a row of
                ' type ブックマーク登録 with selvalue EMail1 gives sQR URL and sQRColumn sEmail.
                If ltQRValue.sQR.Length > 0 And
                   ltQRValue.sQR <> V5_QRTYPE_Contact Then
                    ltQRValue.sQRColumn = QRColumnConv(ltQR(lLoop).sselvalue)
                    ltQRValue.sQRMemo = ltQR(lLoop).svalue
                Else
                    'カラム情報はそもそも不要
                End If
                Exit For
            End If
        Next lLoop
    End Function

    ''' <summary>
    ''' Maps a selection label to a column name. The labels use full-width digits except EMail1 to
    ''' EMail3, and any unlisted label, Nothing included, yields an empty string.
    ''' </summary>
    Private Function QRColumnConv(sColumn As String) As String
        QRColumnConv = ""

        Select Case sColumn
            Case "企業名"
                QRColumnConv = "sKaisyaNm"
            Case "組織名"
                QRColumnConv = "sSosikiNm"
            Case "部署名１"
                QRColumnConv = "sBusyoNm1"
            Case "部署名２"
                QRColumnConv = "sBusyoNm2"
            Case "部署名３"
                QRColumnConv = "sBusyoNm3"
            Case "役職名１"
                QRColumnConv = "sYakuNm1"
            Case "役職名２"
                QRColumnConv = "sYakuNm2"
            Case "資格名１"
                QRColumnConv = "sSikakuNm1"
            Case "資格名２"
                QRColumnConv = "sSikakuNm2"
            Case "EMail1"
                QRColumnConv = "sEmail"
            Case "EMail2"
                QRColumnConv = "sEmail2"
            Case "EMail3"
                QRColumnConv = "sEmail3"
            Case "自由定義１"
                QRColumnConv = "sFree1"
            Case "自由定義２"
                QRColumnConv = "sFree2"
            Case "自由定義３"
                QRColumnConv = "sFree3"
            Case "自由定義４"
                QRColumnConv = "sFree4"
            Case "自由定義５"
                QRColumnConv = "sFree5"
            Case "自由定義６"
                QRColumnConv = "sFree6"
            Case "自由定義７"
                QRColumnConv = "sFree7"
            Case "自由定義８"
                QRColumnConv = "sFree8"
            Case "自由定義９"
                QRColumnConv = "sFree9"
            Case "自由定義１０"
                QRColumnConv = "sFree10"
        End Select
    End Function

    ''' <summary>
    ''' Unmatched types, including Nothing, return an empty string and are only logged.
    ''' </summary>
    Private Function ConvQRType(sV3Type As String) As String
        ConvQRType = ""

        Select Case sV3Type
            Case V3_QRTYPE_PhoneBook
                ConvQRType = V5_QRTYPE_Contact
                clsLog.info("電話帳登録->連絡先")
            Case V3_QRTYPE_BookMark
                ConvQRType = V5_QRTYPE_URL
                clsLog.info("ブックマーク登録->URL")
            Case V3_QRTYPE_Memo
                ConvQRType = V5_QRTYPE_Memo
                clsLog.info("メモ->メモ")
            Case V3_QRTYPE_Line
                ConvQRType = V5_QRTYPE_Line
                clsLog.info("LINE->LINE")
            Case Else
                clsLog.info("sV3Type=" & sV3Type)
        End Select
    End Function

    ''' <summary>
    ''' Builds at most two update statements for one pattern: sOmtSQL for print side 0 and sUraSQL
    ''' for print side 1. Each is left untouched when its side has no QR with a type. Returns False,
    ''' with both strings unchanged, when the pattern ID cannot be taken from the file name.
    ''' </summary>
    Private Function QRQueryMakeLine(
                            sFileName As String,
                            sSQLOutDir As String,
                            ltQRValue As tQRValue(),
                            ByRef sOmtSQL As String,
                            ByRef sUraSQL As String
                        ) As Boolean
        QRQueryMakeLine = False

        Dim sMsg As String = ""

        Dim sFile As String = Path.GetFileNameWithoutExtension(sFileName)
        clsLog.info("sFileName=" & sFileName & ",sFile=" & sFile)
        ' For qr_pattern_12.xml the name without extension splits into qr, pattern and 12, so the
        ' third piece is the ID.
        Dim sSplitData() As String = Split(sFile, "_")
        Dim lID As Long = -1

        Try
            ' Val gives 0 for text without leading digits, e.g. qr_pattern_abc yields lID 0, while
            ' qr_pattern_12_a still gives 12. An index out of range lands in the Catch.
            lID = Val(sSplitData(2))
        Catch ex As Exception
            sMsg = "パターンID取得失敗[" & sFile & "]"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            clsLog.Err(sMsg, Nothing)
            Exit Function
        End Try

        ' Keys run 0, 1, 2 without gaps in the order the slots are visited, so the loops below can
        ' read them back by position.
        Dim sOmtFldQueryData As New Dictionary(Of Long, String)
        Dim sUraFldQueryData As New Dictionary(Of Long, String)

        Dim lOmtFixIdx As Long = 0
        Dim lUraFixIdx As Long = 0

        Dim i As Integer = 0

        For i = 0 To ltQRValue.Count - 1
            ' Nothing marks a slot with no matching row, and an empty string marks an unknown
            ' type; both are left out of the SQL.
            If IsNothing(ltQRValue(i).sQR) = False Then
                If ltQRValue(i).sQR <> "" Then
                    Dim sQRSQL As String = ""

                    sQRSQL = sQRSQL & " sQR" & ltQRValue(i).sQRNo & "='" & ltQRValue(i).sQR & "'"
                    sQRSQL = sQRSQL & " ,sQRColumn" & ltQRValue(i).sQRNo & "='" & ltQRValue(i).sQRColumn & "'"
                    ' Memo and color have single quotes doubled, so a memo like it's becomes it''s
                    ' and stays inside the SQL literal.
                    sQRSQL = sQRSQL & " ,sQRMemo" & ltQRValue(i).sQRNo & "='" & Replace(ltQRValue(i).sQRMemo, "'", "''") & "'"
                    sQRSQL = sQRSQL & " ,sQRColor" & ltQRValue(i).sQRNo & "='" & Replace(ltQRValue(i).sQRColor, "'", "''") & "'"
                    ' Any side other than 0 goes to the side 1 statement.
                    If ltQRValue(i).sSide = "0" Then
                        Call sOmtFldQueryData.Add(lOmtFixIdx, sQRSQL)
                        lOmtFixIdx += 1

                    Else
                        Call sUraFldQueryData.Add(lUraFixIdx, sQRSQL)
                        lUraFixIdx += 1
                    End If
                End If
            End If
        Next i

        If sOmtFldQueryData.Count > 0 Then
            ' For lID 12 with QR 1 and 2 on side 0 this gives update tblPattern set  sQR1='URL'
            ' ,sQRColumn1='sEmail' ,..., sQR2=... where lID=12 and lPrintSide=0, as a single line.
            sOmtSQL = sOmtSQL & "update tblPattern set "
            For i = 0 To sOmtFldQueryData.Count - 1
                If i <> 0 Then
                    sOmtSQL = sOmtSQL & ","
                End If
                sOmtSQL = sOmtSQL & sOmtFldQueryData(i)
            Next i
            sOmtSQL = sOmtSQL & " where lID=" & lID
            sOmtSQL = sOmtSQL & " and lPrintSide=0"
        End If

        If sUraFldQueryData.Count > 0 Then
            sUraSQL = sUraSQL & "update tblPattern set "
            For i = 0 To sUraFldQueryData.Count - 1
                If i <> 0 Then
                    sUraSQL = sUraSQL & ","
                End If
                sUraSQL = sUraSQL & sUraFldQueryData(i)
            Next i
            sUraSQL = sUraSQL & " where lID=" & lID
            sUraSQL = sUraSQL & " and lPrintSide=1"
        End If

        QRQueryMakeLine = True
    End Function
End Class
