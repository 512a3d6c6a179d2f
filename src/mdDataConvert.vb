' Moves data from an older installation into the current one. It works on database tables read
' through the connection string set by gs_Set_ConnectionString, and on files copied from the old
' program folder. TableConvert handles one target table per call and FileConvert one file group
' per call; each writes start and end lines to the result text box and refreshes the form before
' working. Table conversions clear the target table and refill it through in-memory DataTables
' cloned from the target schema, then call DBInsert once. File conversions copy folders and then
' re-save the text files in the configured character code. The layout-pattern file is recomputed
' last, after its folder has been copied.
Option Explicit On

Imports System.Text.RegularExpressions
Imports ZendaroExtendControl

Module mdDataConvert

    ''' <summary>
    ''' Old-database connection string that every DB conversion passes to DB_Init;
    ''' gs_Set_ConnectionString must run before TableConvert, or the old tables are opened with an
    ''' unset string.
    ''' </summary>
    Private sConnectionString As String

#If Not MONO Then
    ''' <summary>
    ''' Win32 INI readers and writers, declared only when MONO is not defined;
    ''' ls_Data_Convert_Offset reads the OFFSET section through GetPrivateProfileString into a
    ''' preallocated ANSI string buffer.
    ''' </summary>
    Public Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String _
        , ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String _
        , ByVal lpFileName As String) As Integer
#End If

    ''' <summary>
    ''' テーブル変換処理
    ''' </summary>
    Public Sub TableConvert(ByRef frm As AefBase, ByRef txtResult As AecTextBox _
                            , ByVal sOldTable As String, ByVal sNewTable As String _
                            , ByVal sOldBizCardPath As String _
                            , ByVal bLogOut As Boolean, ByVal bSpaceCut As Boolean)

        ' The start and end messages frame the Select below, so an exception inside a conversion
        ' leaves the start line with no matching end line in both the text box and the log.
        txtResult.AppendText(sNewTable + "　変換開始" + vbCrLf)
        clsLog.Debug(sNewTable + "　変換開始")

        '画面の更新
        frm.Refresh()

        '新テーブル毎の処理
        Select Case sNewTable

            ' The offset table comes from an INI file, not from the old database; the file is
            ' copied into the work folder first and converted there, so the old installation's
            ' file is never written.
            Case "tblOffset"

                Dim sOldIni As String = gf_Path_EndsWith(sOldBizCardPath, "\") + "meishi.ini"
                Dim sNewIni As String = gf_FileFolder_Get("work\") + "meishi.ini"

                ' When the old INI is missing, nothing runs, so tblOffset is not cleared either,
                ' because the clearing DBDelete lives inside ls_Data_Convert_Offset.
                If System.IO.File.Exists(sOldIni) Then
                    'INIファイルを作業用フォルダにコピー
                    gf_File_Copy(sOldIni, sNewIni)
                    'Iniファイル変換処理
                    ls_Data_Convert_Offset(sNewIni, bLogOut)
                End If

            Case "tblRireki"

                'DB変換処理
                ls_DataBase_Convert_Rireki("tblRireki", bLogOut)

            Case "tblInyo"

                ' Several source tables feed the single tblInyo table; each call returns the next
                ' free lID, which is threaded into the following call so that IDs stay unique
                ' across all twelve sources. For example, if tblBusyoNm has 3 rows, the first call
                ' uses lID 1 to 3 and returns 4, and the second call starts at 4.
                Dim iID As Integer = 1

                ' Only this first call passes True to clear tblInyo; the later calls append, so
                ' reordering the calls would wipe the rows added before the clearing call.
                iID = lf_DataBase_Convert_Inyo("tblBusyoNm", My.Resources.Column_Name_BusyoNm1, iID, True, bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblBusyoNm", My.Resources.Column_Name_BusyoNm2, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblBusyoNm", My.Resources.Column_Name_BusyoNm3, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tbljyusyoNm", My.Resources.Column_Name_AddressNm1, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tbljyusyoNm", My.Resources.Column_Name_AddressNm2, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tbljyusyoNm", My.Resources.Column_Name_AddressNm3, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblKaisyaNm", My.Resources.Column_Name_KaisyaNm, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblSosikiNm", My.Resources.Column_Name_SoshikiNm, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblYakuNm", My.Resources.Column_Name_YakuNm1, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblYakuNm", My.Resources.Column_Name_YakuNm2, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblSikakuNm", My.Resources.Column_Name_ShikakuNm1, iID, , bLogOut)
                iID = lf_DataBase_Convert_Inyo("tblSikakuNm", My.Resources.Column_Name_ShikakuNm2, iID, , bLogOut)

            ' tblOrder is not copied as its own table; its contact names are written into tblMoskm
            ' rows that must already hold the converted data, so this case has to run after
            ' tblMoskm.
            Case "tblOrder"

                'DB変換処理（依頼元情報）
                ls_DataBase_Convert_Order("tblOrder", "tblMoskm", bLogOut)

            Case Else

                ' Converting tblGenko into tblPattern only copies lNumChgMode from manuscripts
                ' onto existing pattern rows; every other pair of names goes through the generic
                ' copy, which clears and refills the target.
                If sNewTable = "tblPattern" And sOldTable = "tblGenko" Then
                    '原稿からパターン変換の場合
                    ls_DataBase_Convert_NumChgMode(sOldTable, sNewTable, bLogOut)
                Else
                    'DB変換処理
                    ls_DataBase_Convert(sOldTable, sNewTable, bLogOut, bSpaceCut)
                End If

        End Select
        clsLog.Debug(sNewTable + "　変換終了")
        txtResult.AppendText(sNewTable + "　変換終了" + vbCrLf)

    End Sub

    ''' <summary>
    ''' ファイル変換処理
    ''' </summary>
    Public Sub FileConvert(ByRef frm As AefBase, ByRef txtResult As AecTextBox _
                            , ByVal sFileType As String _
                            , ByVal sOldBizCardPath As String _
                            , Optional ByVal bLogOut As Integer = -1)

        ' lstOldFiles and asContents are reused by every file in the selected branch; each file is
        ' read into asContents and written back under the same path.
        Dim lstOldFiles As New List(Of String)
        Dim asContents As List(Of String) = New List(Of String)
        Dim sOldFolder As String
        Dim sNewFolder As String

        'BCPインストールパスの取得
        sNewFolder = gf_FileFolder_Get("BCPInstallPath")
        ' gf_Path_EndsWith is used here so that the old folder ends with a backslash before the
        ' subfolder names are appended.
        sOldFolder = gf_Path_EndsWith(sOldBizCardPath, "\")

        txtResult.AppendText(sFileType + "　コピー開始" + vbCrLf)
        clsLog.Debug(sFileType & "　変換開始")

        '画面の更新
        frm.Refresh()

        '新テーブル毎の処理
        Select Case sFileType

            ' The font table file is copied, re-saved in the configured character code, and only
            ' then loaded with FontTableOpen and AddFontPath, so the loaders see the re-encoded
            ' file.
            Case "FTF"

                gf_File_Copy(sOldFolder & "ftf\NameCard_TT.ftf", sNewFolder & "ftf\NameCard_TT.ftf")

                'ファイルを開く
                gf_TextFile_Open(sNewFolder & "ftf\NameCard_TT.ftf", asContents)

                '指定の文字コードで保存する
                gf_TextFile_Save(sNewFolder & "ftf\NameCard_TT.ftf" _
                                 , asContents _
                                 , False, gf_Config_Get(ConfigKeys.CharCode), False)

                'フォントテーブル読込
                FontTableOpen(gf_FileFolder_Get("NameCard_TT.ftf"))

                'インストールしたフォントを読み込む
                AddFontPath()

            Case "Image"

                'imageフォルダのコピー
                gf_Folder_Copy(sOldFolder & "image\", sNewFolder & "image\", True)

            ' The folder copy comes first, and the listed files are then re-encoded in place in
            ' the new folder; the three extensions are passed as one semicolon-separated string.
            Case "パターン"

                'patternフォルダのコピー
                gf_Folder_Copy(sOldFolder & "pattern\", sNewFolder & "pattern\", True)

                '変換対象ファイルの拡張子を指定
                lstOldFiles = gf_File_GetFolderAllFile(sNewFolder & "pattern\",
                                ".DTF;.LOF;.JTF")

                '読み込んだファイル一覧から１つずつファイル読込み
                For iLoop As Integer = 0 To lstOldFiles.Count - 1

                    ' bLogOut is an Integer here with a default of -1, the numeric value of True,
                    ' so any nonzero value turns on per-file logging.
                    If bLogOut Then
                        clsLog.info("パターン　ファイル変換開始：" + lstOldFiles(iLoop))
                    End If

                    'ファイルを開く
                    gf_TextFile_Open(lstOldFiles(iLoop), asContents)
                    '指定の文字コードで保存する
                    gf_TextFile_Save(lstOldFiles(iLoop), _
                                    asContents, False, gf_Config_Get(ConfigKeys.CharCode))

                Next

            Case "封筒パターン"

                'PrintInfoフォルダのコピー
                gf_Folder_Copy(sOldFolder & "PrintInfo\", sNewFolder & "PrintInfo\", True)

                '変換対象ファイルの拡張子を指定
                lstOldFiles = gf_File_GetFolderAllFile(sNewFolder & "PrintInfo\",
                                ".DTF;.LOF;.JTF")

                '読み込んだファイル一覧から１つずつファイル読込み
                For iLoop As Integer = 0 To lstOldFiles.Count - 1

                    If bLogOut Then
                        clsLog.info("封筒パターン　ファイル変換開始：" + lstOldFiles(iLoop))
                    End If

                    'ファイルを開く
                    gf_TextFile_Open(lstOldFiles(iLoop), asContents)
                    '指定の文字コードで保存する
                    gf_TextFile_Save(lstOldFiles(iLoop), _
                                    asContents, False, gf_Config_Get(ConfigKeys.CharCode))

                Next

            Case "フォントルール"

                'ruleフォルダのコピー
                If System.IO.Directory.Exists(sOldFolder & "rule\") Then
                    gf_Folder_Copy(sOldFolder & "rule\", sNewFolder & "rule\", True)

                    '変換対象ファイルの拡張子を指定
                    lstOldFiles = gf_File_GetFolderAllFile(sNewFolder & "rule\", _
                                    ".rle")

                    '読み込んだファイル一覧から１つずつファイル読込み
                    For i = 0 To lstOldFiles.Count - 1

                        If bLogOut Then
                            clsLog.info("フォントルール　ファイル変換開始：" + lstOldFiles(i))
                        End If

                        'ファイルを開く
                        gf_TextFile_Open(lstOldFiles(i), asContents)

                        'データを区切り文字で分割
                        For iPrmCnt = 0 To asContents.Count - 1

                            ' Each line of a rule file is rebuilt into exactly twelve
                            ' comma-separated fields. Fields 0 to 2 are copied, and missing ones
                            ' become empty. Field 3, written as "a:b", is split into the two
                            ' fields b,a with double quotes removed, and anything else becomes
                            ' 0,0. Fields 4 to 10 are copied, and missing ones become 0. Anything
                            ' after field 10 is dropped.
                            Dim sSplitCnts() As String
                            Dim sParams() As String
                            Dim sSplitCnt As String


                            '文言変換
                            sSplitCnts = asContents(iPrmCnt).Split(",")

                            ' Worked example: the line A,B,C,"5:7",x becomes
                            ' A,B,C,7,5,x,0,0,0,0,0,0, and a line holding only A becomes
                            ' A,,,0,0,0,0,0,0,0,0,0.
                            sSplitCnt = ""

                            '0 - 2
                            For iSplit = 0 To 2

                                If iSplit <> 0 Then sSplitCnt = sSplitCnt + ","
                                If sSplitCnts.Count - 1 >= iSplit Then sSplitCnt = sSplitCnt + sSplitCnts(iSplit)

                            Next

                            '3
                            If sSplitCnts.Count - 1 >= 3 Then
                                ' Only a field 3 that splits into exactly two parts on the colon
                                ' is swapped; a field with zero or two or more colons is treated
                                ' like a missing field and replaced by 0,0.
                                sParams = sSplitCnts(3).Split(":")

                                If sParams.Count = 2 Then
                                    sSplitCnt = sSplitCnt + ","
                                    sSplitCnt = sSplitCnt + sParams(1).Replace("""", "")
                                    sSplitCnt = sSplitCnt + ","
                                    sSplitCnt = sSplitCnt + sParams(0).Replace("""", "")
                                Else
                                    sSplitCnt = sSplitCnt + ","
                                    sSplitCnt = sSplitCnt + "0"
                                    sSplitCnt = sSplitCnt + ","
                                    sSplitCnt = sSplitCnt + "0"
                                End If
                            Else
                                sSplitCnt = sSplitCnt + ","
                                sSplitCnt = sSplitCnt + "0"
                                sSplitCnt = sSplitCnt + ","
                                sSplitCnt = sSplitCnt + "0"
                            End If

                            '4 - 10
                            For iSplit = 4 To 10

                                sSplitCnt = sSplitCnt + ","
                                If sSplitCnts.Count - 1 >= iSplit Then sSplitCnt = sSplitCnt + sSplitCnts(iSplit)
                                If sSplitCnts.Count - 1 < iSplit Then sSplitCnt = sSplitCnt + "0"

                            Next

                            '文言を戻す
                            asContents(iPrmCnt) = sSplitCnt

                        Next

                        '指定の文字コードで保存する
                        gf_TextFile_Save(lstOldFiles(i) _
                                        , asContents, False, gf_Config_Get(ConfigKeys.CharCode))

                    Next
                End If

            ' The old user-definition folder is copied into the new system-definition folder, the
            ' matching files are re-encoded, and then lf_MenPtrn_Convert rewrites MenPtrn.dat from
            ' that folder's copy, so this order must be kept.
            Case "面付、字取"

                '面付、字取コピー
                gf_Folder_Copy(sOldFolder & "userdef\", sNewFolder & "systemdef\", True)

                '変換対象ファイルの拡張子を指定
                lstOldFiles = gf_File_GetFolderAllFile(sNewFolder & "systemdef\", _
                        ".UTF;.dat;.lof;.hdr;.TRL")

                '読み込んだファイル一覧から１つずつファイル読込み
                For i = 0 To lstOldFiles.Count - 1

                    If bLogOut Then
                        clsLog.info("面付、字取　ファイル変換開始：" + lstOldFiles(i))
                    End If

                    'ファイルを開く
                    gf_TextFile_Open(lstOldFiles(i), asContents)
                    '指定の文字コードで保存する
                    gf_TextFile_Save(lstOldFiles(i) _
                                    , asContents, False, gf_Config_Get(ConfigKeys.CharCode))

                Next

                '面付、字取パターンコピー
                lf_MenPtrn_Convert()

            Case "外字画像"

                '移行元・移行先
                Dim sOldDir As String
                Dim sNewDir As String

                Dim sFontType As String

                Dim asFiles As List(Of String)
                Dim sFile As String
                Dim sFileMoji As String

                ' sTMPStr is declared outside the loops, so every iteration overwrites it before
                ' use; a failed conversion skips the file through Continue For rather than reusing
                ' the previous name.
                Dim sTMPStr As String = ""

                ' Character images are kept per font type in the folders FontType1 through
                ' FontType5; any of these folders missing in the old installation is skipped.
                For iLoopCnt As Integer = 1 To 5

                    sFontType = "FontType" + iLoopCnt.ToString
                    sOldDir = sOldFolder + "systemdef\" + sFontType
                    sNewDir = sNewFolder + "systemdef\" + sFontType

                    '移行元にフォルダが存在する
                    If IO.Directory.Exists(sOldDir) Then

                        '移行先にフォルダがなかったら作成
                        If IO.Directory.Exists(sNewDir) = False Then
                            gf_Folder_Create(sNewDir)
                        End If

                        '.jpgのファイル名検索
                        asFiles = gf_File_GetFolderAllFile(sOldDir, ".jpg", True, True)

                        For i As Integer = 0 To asFiles.Count - 1

                            'ファイル文字コードを抽出
                            sFileMoji = IO.Path.GetFileNameWithoutExtension(asFiles(i))

                            'CharCodeの指定しだいでファイル名を変換する
                            If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                                sTMPStr = sFileMoji
                            Else
                                If Not (mdGaiji.gf_CharCodeConvert_From_ShiftJis_To_Unicode(sFileMoji, sTMPStr)) Then
                                    Continue For    'ファイル変換に失敗した場合は外字画像をコピーしない
                                End If
                            End If

                            'フォルダの作成
                            sFile = sNewDir + "\" + sTMPStr.Substring(0, 2)
                            If IO.Directory.Exists(sFile) = False Then
                                gf_Folder_Create(sFile)
                            End If

                            '外字画像のコピー
                            gf_File_Copy(asFiles(i), sFile + "\" + sTMPStr + ".jpg")

                        Next

                    End If

                Next

        End Select

        clsLog.Debug(sFileType + "　変換終了")
        txtResult.AppendText(sFileType + "　コピー終了" + vbCrLf)

    End Sub

    ''' <summary>
    ''' 接続文字列セット
    ''' </summary>
    ''' <param name="sDSN">接続文字列</param>
    ''' <remarks></remarks>
    Public Sub gs_Set_ConnectionString(ByVal sDSN As String)

        ' Stored in the module-level field and read by every DB conversion routine; nothing here
        ' checks the string, so an invalid one surfaces only when DB_Init is called.
        sConnectionString = sDSN

    End Sub

    ''' <summary>
    ''' 面付パターンファイル変換処理
    ''' </summary>
    Private Sub lf_MenPtrn_Convert()

        ' Recomputes mark sizes, mark offsets and print origins for every block of the layout file
        ' MenPtrn.dat, saves the file, and then calls gs_FileCopyFromParentMachine; a load failure
        ' ends the routine without saving.
        Dim mList As New clsMentsukeList
        Dim iIdx As Integer
        Dim iLast As Integer
        Dim MenTmp() As String
        Dim PtnTmp() As String
        Dim PtnTmp2() As String
        Dim iPos As Double
        Dim dPrtPos As New List(Of Double)
        Dim dMark As New List(Of Double)

        '面付ファイルの読込み
        If mList.FileLoad(gf_FileFolder_Get("MenPtrn.dat")) = False Then Exit Sub

        '面付パターンブロックから１つずつ参照する
        iLast = mList.mcBlocks.Count
        ' sPaperSize holds the paper dimensions separated by commas, and sNEW_PTRN holds
        ' per-dimension margin lists separated by semicolons, whose values are separated by
        ' commas; entry i of each list refers to the same dimension.
        For iIdx = 0 To iLast - 1

            Dim tb As clsMentsukeBlock
            tb = mList.mcBlocks(iIdx)

            'データを分割する
            MenTmp = tb.sPaperSize.Split(",")
            PtnTmp = tb.sNEW_PTRN.Split(";")

            'トンボあり&トンボサイズ未指定の時
            If tb._bHasMark And (tb.sMarkSize = "" Or tb.sMarkSize = "0,0") Then

                'デフォルトトンボサイズ
                tb.sMarkSize = "6,6"

                'トンボポジション
                dMark.Clear()
                ' For a block that has marks but no usable mark size, the size defaults to 6,6,
                ' and the sums of the first two margin lists set where the marks go; Option Strict
                ' is off, so each string part is converted implicitly when added to the Double.
                For i = 0 To 1 'タテとヨコの分だけ

                    iPos = 0

                    '単位毎分割
                    PtnTmp2 = PtnTmp(i).Split(",")

                    For j = 0 To PtnTmp2.Count - 1

                        iPos = iPos + PtnTmp2(j)

                    Next
                    dMark.Add(iPos)

                Next

                ' When the first paper dimension is larger, the marks sit near the end of the
                ' first axis and centred on the second. Example: margins 10,10 and 5,5 give sums
                ' 20 and 10; paper 257,182 takes the first branch, giving offset 14,2 (20-6 and
                ' 10/2-3). The paper 182,257 would give 7,4.
                If CInt(MenTmp(0)) > CInt(MenTmp(1)) Then
                    'よこ長の場合
                    tb.sMarkOffset = (CInt(dMark(0)) - 6) & "," & (CInt(dMark(1)) / 2 - 3)
                Else
                    'たて長の場合
                    tb.sMarkOffset = (CInt(dMark(0)) / 2 - 3) & "," & (CInt(dMark(1)) - 6)
                End If

            End If

            '印字座標取得(印字可能範囲左上座標取得)
            dPrtPos.Clear()
            ' Each print-origin coordinate is the paper dimension minus all its margins, halved to
            ' centre the printable area. Example: 257 with margins 10,10 gives (257-20)/2 = 118.5.
            ' Each paper dimension needs a matching margin list, or PtnTmp(i) is out of range.
            For i = 0 To MenTmp.Count - 1

                PtnTmp2 = PtnTmp(i).Split(",")

                iPos = MenTmp(i)
                'マージン
                For j = 0 To PtnTmp2.Count - 1

                    iPos = iPos - PtnTmp2(j)

                Next

                '中央配置
                iPos = iPos / 2

                dPrtPos.Add(iPos)

            Next
            ' The origin is passed in reversed order, second dimension first, to both the block
            ' and the mark object.
            tb.SetBottomLeft(dPrtPos(1), dPrtPos(0))

            'OFFSET Info
            If tb._sTomboFile <> "" Then
                ' Only blocks that name a mark file get a fresh mark object; its offsets plus the
                ' block's fixed print offsets become the block's mark offsets, replacing any value
                ' loaded from the file.
                tb._oTombo = New clsMentsukeTombo
                tb._oTombo.SetBottomLeft(dPrtPos(1), dPrtPos(0))
                tb._dTomboOffsetX = tb._oTombo._dTomboOffsetX + tb.C_PRINT_OFFSET_X
                tb._dTomboOffsetY = tb._oTombo._dTomboOffsetY + tb.C_PRINT_OFFSET_Y
            End If

            tb = Nothing

        Next

        'ファイル保存
        If mList.FileSave(gf_FileFolder_Get("MenPtrn.dat")) = False Then Exit Sub

        '親機からコピー
        gs_FileCopyFromParentMachine("systemdef\", "MenPtrn.dat")


    End Sub

    ''' <summary>
    ''' DB変換処理
    ''' </summary>
    ''' <param name="sTableFrom">移行元テーブル名</param>
    ''' <param name="sTableTo">移行先テーブル（クラス名）</param>
    ''' <remarks></remarks>
    Private Sub ls_DataBase_Convert(ByVal sTableFrom As String _
                                    , ByVal sTableTo As String _
                                    , ByVal bLogOut As Boolean _
                                    , ByVal bSpaceCut As Boolean)

        ' Generic copy from an old table to a new one: same-named columns are copied row by row, a
        ' few target tables get extra mappings or split rows, and the result replaces the whole
        ' target table through one DBInsert.
        Dim oTantoTable As clsDataTable = Nothing
        Dim oOldDB As New clsDBConnection
        Dim oOldTable As clsDataTable
        Dim oNewTable As clsDataTable
        Dim dNewTable As New System.Data.DataTable
        Dim drNewRow As System.Data.DataRow
        Dim mcDBColPair As New Dictionary(Of Integer, Integer)

        ' The old database gets its own connection from the stored string; the new table is built
        ' with no connection object and is used only through DBDelete, TableValue and DBInsert.
        oOldDB.DB_Init(sConnectionString)

        oOldTable = New clsDataTable(sTableFrom, oOldDB)
        oNewTable = New clsDataTable(sTableTo, Nothing)

        '移行先のテーブルに移行元のデータが存在したら消去する
        '移行元の追加処理では移行先のデータを消さないため
        'これが必要

        '制作担当者のデータを取得する
        If sTableTo = "tblMoskm" Then
            ' The production-staff table is loaded only for tblMoskm, where the staff lookup below
            ' reads it; for any other target oTantoTable stays Nothing.
            oTantoTable = New clsDataTable("tblTanto", oOldDB)
            oTantoTable.DBSelect()
        End If

        '現在処理中の機種のCSVファイルが
        'tblCSVImportDefテーブルの場合にはlDBColのマッピングをとる
        Dim sSelectCol As String = ""
        Dim lRowNo As Int64 = 1
        Dim lOldID As Int64 = -1

        ' The mapping CSV's first row is skipped as a header; column 0 holds the old column number
        ' and column 2 the new one. A duplicate old number in the CSV makes Dictionary.Add throw.
        If sTableTo = "tblCSVImportDef" Then

            Dim sCSV As New clsCSV

            sCSV.CSVFileOpen("DataConvert_CSVImportDef.csv")

            Dim lst As List(Of Dictionary(Of Integer, String)) = sCSV.csv

            For iLoop As Integer = 1 To lst.Count - 1
                '旧列番号,新列番号のDictionaryをセットする
                mcDBColPair.Add(lst(iLoop)(0), lst(iLoop)(2))
            Next

            ' Rows must arrive grouped by lID, because the lSubNo counter below restarts whenever
            ' lID changes; "lID,lSubNo" is passed to DBSelect for this target only.
            sSelectCol = "lID,lSubNo"

        End If
        oOldTable.DBSelect(, sSelectCol)

        ' The target is emptied before any row is built, so a conversion that fails later leaves
        ' the table empty rather than half-merged.
        oNewTable.DBDelete("1=1")

        '行番号をセット
        '制作ガイドの場合には行番号をそのまま利用できないので
        '独自にカウントする
        Dim iIDCount As Integer = 1

        dNewTable.Clear()

        ' Cloning copies only the target's column layout, so every row below is new and DBInsert
        ' writes the table's full contents.
        dNewTable = oNewTable.TableValue.Clone()

        '移行元のデータ数分ループし、移行元と同じデータを移行先にセットする
        For Each drOld As System.Data.DataRow In oOldTable.GetAllRows()

            '外字登録テーブルの場合
            If sTableTo = "tblGaiji" Then
                ' Each old row yields one new row for every non-empty code among sFontCodeA to
                ' sFontCodeE, typed 1 to 5 in that order, with lID taken from a counter shared
                ' across all rows. Example: a row with only A and C set adds IDs n and n+1 with
                ' types 1 and 3.
                If drOld("sFontCodeA") <> "" Then
                    Call ls_Gaiji_AddTable(iIDCount, 1, drOld("sFontCodeA"), dNewTable, drOld)
                    iIDCount = iIDCount + 1
                End If

                If drOld("sFontCodeB") <> "" Then
                    Call ls_Gaiji_AddTable(iIDCount, 2, drOld("sFontCodeB"), dNewTable, drOld)
                    iIDCount = iIDCount + 1
                End If

                If drOld("sFontCodeC") <> "" Then
                    Call ls_Gaiji_AddTable(iIDCount, 3, drOld("sFontCodeC"), dNewTable, drOld)
                    iIDCount = iIDCount + 1
                End If

                If drOld("sFontCodeD") <> "" Then
                    Call ls_Gaiji_AddTable(iIDCount, 4, drOld("sFontCodeD"), dNewTable, drOld)
                    iIDCount = iIDCount + 1
                End If

                If drOld("sFontCodeE") <> "" Then
                    Call ls_Gaiji_AddTable(iIDCount, 5, drOld("sFontCodeE"), dNewTable, drOld)
                    iIDCount = iIDCount + 1
                End If
            ElseIf sTableTo = "tblGenkoGaiji" Then
                '原稿別外字登録テーブル
                Dim sTarget As String           '移行元データ
                Dim sSeiName As String          '移行元苗字
                Dim sChars() As String          '移行元文字０ベース
                Dim i As Integer                '出力順番
                Dim bDataOutFlg As Boolean      'データ書き込み確定
                Dim sAddData As String = ""     '新文字列

                If gf_DataRow_GetData(drOld, "sGaiji") <> "" Then

                    ' The old sGaiji value lists characters separated by a pipe, one slot per
                    ' position across surname then given name; blank slots keep their position but
                    ' add no row, and only front-side rows (lPrintSide "0") are converted.
                    i = 1                                               '出力順番
                    sTarget = gf_DataRow_GetData(drOld, "sGaiji")       '移行元データ
                    sSeiName = gf_DataRow_GetData(drOld, "sNameSei")    '移行元苗字

                    '文字データ分割
                    sChars = sTarget.Split("|")

                    '分割した外字をループ
                    For iCharLoop As Integer = 0 To (sChars.Count - 1)

                        '文字が存在する
                        If sChars(iCharLoop).Trim <> "" Then

                            '表
                            If drOld("lPrintSide") = "0" Then
                                bDataOutFlg = True  'データ完成

                                '名刺データを１レコードずつ変換する
                                drNewRow = dNewTable.NewRow()

                                ' lNo counts only rows actually added. A slot index past the
                                ' surname length maps to the given name. Example: surname of 2
                                ' characters, sGaiji "|x|y": slot 1 becomes sNameSei character 2,
                                ' and slot 2 becomes sNameMei character 1 (2+1-2).
                                drNewRow.Item("lGenkoID") = drOld("lGenkoID")   '原稿ID
                                drNewRow.Item("lNo") = i                        '印字順
                                drNewRow.Item("lPrintSide") = 0                 '印刷面

                                '苗字か名前
                                '苗字の部分に足りない場合は名前
                                If sSeiName.Length < (iCharLoop + 1) Then
                                    drNewRow.Item("sCol") = "sNameMei"
                                    drNewRow.Item("lCharIndex") = iCharLoop + 1 - sSeiName.Length
                                Else
                                    drNewRow.Item("sCol") = "sNameSei"
                                    drNewRow.Item("lCharIndex") = iCharLoop + 1
                                End If

                                'CharCodeの指定しだいで文字コードを変換する
                                If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                                    drNewRow.Item("sGaiji") = sChars(iCharLoop)
                                Else
                                    If (mdGaiji.gf_CharCodeConvert_From_ShiftJis_To_Unicode(sChars(iCharLoop), sAddData)) Then
                                        drNewRow.Item("sGaiji") = sAddData
                                    Else
                                        bDataOutFlg = False 'エラーで中断
                                    End If
                                End If

                                '変換できた場合行追加する
                                If bDataOutFlg Then
                                    ' A character whose Unicode conversion failed adds no row and
                                    ' does not advance lNo, so the next converted character takes
                                    ' its number.
                                    dNewTable.Rows.Add(drNewRow)    '行の作成
                                    i = i + 1                       '出力順番
                                End If

                            End If

                        End If
                    Next
                End If

            Else

                '行を追加
                drNewRow = dNewTable.NewRow()

                '移行元のテーブルの項目をすべて移行先の項目にセットする
                '移行先の項目名と移行元の項目名が同一でない場合には
                'その後に専用処理をする。
                '移行元のデータの編集などもここでする
                Dim bAdd As Boolean = True
                ' Columns are matched by name only; old columns absent from the target are
                ' ignored, and target-only columns keep their defaults unless a case below sets
                ' them.
                For Each dc As System.Data.DataColumn In drOld.Table.Columns

                    Dim sColName As String = dc.ColumnName
                    Dim sColType As String = dc.DataType.ToString

                    '新規移行先行が移行元の項目を持っている場合、移行元の値を移行先にセットする
                    If drNewRow.Table.Columns.Contains(sColName) Then

                        'スペースカットオプションチェック
                        If bSpaceCut Then
                            '文字列の場合
                            If sColType = "System.String" Then
                                ' With the space-cut option, a string value that is only
                                ' whitespace is stored as an empty string; any other string keeps
                                ' its surrounding spaces, and non-string columns are copied
                                ' unchanged.
                                Dim sDatas As String = gf_DataRow_GetData(drOld, sColName)

                                If sDatas.Trim = "" Then
                                    drNewRow.Item(sColName) = ""
                                Else
                                    drNewRow.Item(sColName) = sDatas
                                End If
                            Else
                                drNewRow.Item(sColName) = drOld(sColName)
                            End If
                        Else
                            drNewRow.Item(sColName) = drOld(sColName)
                        End If

                    End If

                Next

                '移行元と移行先の項目で異なる場合、以下に処理をする

                '移行先のテーブルごとに処理

                Select Case sTableTo

                    ' The Select handles columns whose names differ between the old and new
                    ' layouts, overriding or adding to the name-based copy above.
                    Case "tblBunrui1"

                        drNewRow.Item("lGaijiFontID") = drOld("lFontType")

                    Case "tblBunrui2"

                        drNewRow.Item("lBunrui1ID") = drOld("lKaisyaID")

                    Case "tblGenko"

                        ' sVmail is filled from sBmail, then blanked when the PBS setting is "1".
                        drNewRow.Item("lNameOut") = drOld("lSeiOut")
                        drNewRow.Item("sVmail") = drOld("sBmail")
                        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                            '旧BCPは単社運用(PBS機能無し)なのでメール便(PBS用)インポート不要
                            drNewRow.Item("sVmail") = ""
                        End If
                        '自取り
                        Dim iJidori As Integer = 0
                        ' lJidori is 1 only when sJidori is exactly "1"; DBNull and any other
                        ' value give 0.
                        If Not IsDBNull(drOld("sJidori")) Then
                            If drOld("sJidori") = "1" Then iJidori = 1
                        End If
                        drNewRow.Item("lJidori") = iJidori

                        '単ルビ変換処理
                        Dim sMonoRubi As String

                        ' The converted ruby text overwrites the name-copied value only when it is
                        ' non-empty, so an old value without ruby markers leaves sRubiSei and
                        ' sRubiMei as copied.
                        sMonoRubi = lf_DataBase_Convert_MonoRubi(gf_DataRow_GetData(drOld, "sRubiStsSei"))
                        If sMonoRubi <> "" Then
                            drNewRow.Item("sRubiSei") = sMonoRubi
                        End If

                        sMonoRubi = lf_DataBase_Convert_MonoRubi(gf_DataRow_GetData(drOld, "sRubiStsMei"))
                        If sMonoRubi <> "" Then
                            drNewRow.Item("sRubiMei") = sMonoRubi
                        End If

                    ' lSubNo is renumbered from 1 within each lID, and lDBCol is remapped through
                    ' the CSV pairs when a mapping exists. Example: for an lID with lCSVCol values
                    ' 3, -1 and 5, the rows get lSubNo 1 and 2, and the -1 row is dropped.
                    Case "tblCSVImportDef"
                        'tblGenkoなのか、tblPttnなのか分岐(tblGenko, tblPatternについてはlSubNoを最初1からカウントし、列数が1増えるごとにカウントアップする。列数はlDBColによる)
                        If lOldID <> drNewRow.Item("lID") Then
                            lOldID = drNewRow.Item("lID")
                            lRowNo = 1
                        End If

                        drNewRow.Item("lSubNo") = lRowNo
                        '新列番号が代入されているか？
                        Dim lNewColNo As Int32 = drNewRow.Item("lDBCol")

                        If mcDBColPair.ContainsKey(lNewColNo) Then
                            drNewRow.Item("lDBCol") = mcDBColPair(lNewColNo)    '新列番号が代入されている場合、新列番号に変換
                        End If

                        'lCSVCol = -1の場合、列数の増加は発生しない
                        If drNewRow.Item("lCSVCol") = -1 Then

                            ' A row with lCSVCol of -1 is not added and does not advance lSubNo.
                            bAdd = False
                        Else
                            lRowNo = lRowNo + 1
                        End If
                    ' The delivery text is split on tabs: eight parts fill every delivery field in
                    ' order, a single part becomes only the name, and any other count leaves the
                    ' fields unset. A failure is logged and the row is still added.
                    Case "tblMoskm"
                        '配送先情報
                        Dim sHaiso() As String
                        Try
                            If gf_DataRow_GetData(drOld, "sDeliveryTo") <> "" Then
                                sHaiso = drOld("sDeliveryTo").ToString.Split(vbTab)
                                If sHaiso.Count = 8 Then
                                    'ID
                                    drNewRow.Item("sHaisoID") = sHaiso(0)
                                    '依頼元
                                    drNewRow.Item("sHaisoName") = sHaiso(1)
                                    '依頼元の送付先名
                                    drNewRow.Item("sHaisoSendName") = sHaiso(2)

                                    '郵便番号
                                    drNewRow.Item("sHaisoYubin") = sHaiso(3)
                                    '住所1
                                    drNewRow.Item("sHaisoAdd1") = sHaiso(4)
                                    '住所2
                                    drNewRow.Item("sHaisoAdd2") = sHaiso(5)
                                    '住所3
                                    drNewRow.Item("sHaisoAdd3") = sHaiso(6)
                                    '連絡先
                                    drNewRow.Item("sHaisoContact") = sHaiso(7)

                                ElseIf sHaiso.Count = 1 Then
                                    drNewRow.Item("sHaisoName") = sHaiso(0)
                                End If
                            End If
                        Catch ex As Exception
                            clsLog.Err("配送先分割エラー：" + gf_DataRow_GetData(drOld, "sDeliveryTo"))
                        End Try

                        '請求先情報
                        Dim sSeikyu() As String
                        Try
                            If gf_DataRow_GetData(drOld, "sBikoSeisaku") <> "" Then
                                ' The billing text must split into exactly two tab parts, ID then
                                ' name. When only the ID part is filled and it is not purely ASCII
                                ' letters and digits, it is moved to the name. Example: "AB12"
                                ' stays an ID, while a name in Japanese text becomes sSeikyuName
                                ' with an empty ID.
                                sSeikyu = drOld("sBikoSeisaku").ToString.Split(vbTab)
                                If sSeikyu.Count = 2 Then
                                    'IDだけが入っている場合
                                    If sSeikyu(0) <> "" And sSeikyu(1) = "" Then
                                        '半角英数以外を含む場合は依頼元名にセットする
                                        If Not (System.Text.RegularExpressions.Regex.IsMatch(sSeikyu(0), "^[a-zA-Z0-9]+$")) Then
                                            sSeikyu(1) = sSeikyu(0)
                                            sSeikyu(0) = ""
                                        End If
                                    End If
                                    'ID
                                    drNewRow.Item("sSeikyuID") = sSeikyu(0)
                                    '依頼元
                                    drNewRow.Item("sSeikyuName") = sSeikyu(1)
                                End If
                            End If
                        Catch ex As Exception
                            clsLog.Err("請求先分割エラー：" + gf_DataRow_GetData(drOld, "sBikoSeisaku"))
                        End Try

                        '制作担当者
                        Dim sTantoID As String = ""
                        Dim sTantoName As String = ""

                        Try
                            If gf_DataRow_GetData(drOld, "lTantoID") <> "" Then
                                sTantoID = gf_DataRow_GetData(drOld, "lTantoID")

                                ' Staff IDs 0 and -1 leave sSeisakuTanto untouched; any other ID
                                ' is looked up in tblTanto, and an ID with no match writes an
                                ' empty name.
                                If sTantoID <> "0" And sTantoID <> "-1" Then

                                    sTantoName = ""
                                    For Each drTan As System.Data.DataRow In oTantoTable.TableValue.Rows

                                        If drTan("lID") = sTantoID Then
                                            sTantoName = drTan("sData")
                                            Exit For
                                        End If

                                    Next
                                    drNewRow.Item("sSeisakuTanto") = sTantoName
                                End If
                            End If
                        Catch ex As Exception
                            clsLog.Err("制作担当者エラー：" + gf_DataRow_GetData(drOld, "lTantoID"))
                        End Try

                    Case "tblMentsuke"
                        drNewRow.Item("lOutput") = 1

                    Case "tblPattern"
                        drNewRow.Item("lBunrui1ID") = drOld("lPtnBunrui")
                        drNewRow.Item("lBunrui2ID") = drOld("lPtnMBunrui")
                        drNewRow.Item("sFileName") = drOld("sFileName")

                End Select

                ' bAdd is cleared only by the tblCSVImportDef case; every other row built here is
                ' added.
                If bAdd Then
                    '新規移行先行を移行先のテーブルに追加する
                    dNewTable.Rows.Add(drNewRow)
                End If

            End If
        Next

        ' The whole in-memory table replaces the target's contents before the single insert; the
        ' old connection is closed only after the insert returns.
        oNewTable.TableValue = dNewTable

        '行がない場合ないで追加される。
        '行がある場合だとDBUpdateになる。
        'なお、スキーマ更新は行わない。
        oNewTable.DBInsert(bLogOut)

        oOldDB.DBClose()

    End Sub

    ''' <summary>
    ''' DB変換処理（依頼元情報）
    ''' </summary>
    ''' <param name="sTableFrom">移行元テーブル名</param>
    ''' <param name="sTableTo">移行先テーブル（クラス名）</param>
    ''' <remarks></remarks>
    Private Sub ls_DataBase_Convert_Order(ByVal sTableFrom As String _
                                    , ByVal sTableTo As String _
                                    , Optional ByVal bLogOut As Integer = -1)

        ' Fills the contact name on existing tblMoskm rows from the old order table instead of
        ' inserting rows; it relies on tblMoskm having been converted already.
        Dim oOldDB As New clsDBConnection
        Dim oOldTable As clsDataTable
        Dim oNewTable As clsDataTable
        Dim dNewTable As New System.Data.DataTable

        oOldDB.DB_Init(sConnectionString)

        oOldTable = New clsDataTable(sTableFrom, oOldDB)
        oNewTable = New clsDataTable(sTableTo, Nothing)

        Dim sSet As String
        Dim sWhere As String
        Dim sMoskmID As String
        Dim sMoskmContact As String
        Dim lMoskmID As Long

        oOldTable.DBSelect()

        '移行元のデータ数分ループし、移行元と同じデータを移行先にセットする
        For Each dr As System.Data.DataRow In oOldTable.GetAllRows()

            ' A row updates tblMoskm only when sOrderNo parses as a Long and sContact is
            ' non-empty. The contact is placed in a quoted SQL literal with single quotes doubled,
            ' so O'Neil is written as 'O''Neil'.
            sMoskmID = gf_DataRow_GetData(dr, "sOrderNo")
            sMoskmContact = gf_DataRow_GetData(dr, "sContact")

            '依頼元ID、依頼者が両方存在する
            If sMoskmID <> "" And sMoskmContact <> "" And Long.TryParse(sMoskmID, lMoskmID) Then
                sSet = "sMoskmContact='" & sMoskmContact.Replace("'", "''") & "'"
                sWhere = "lMoskmID=" & lMoskmID

                oNewTable.DBUpdate(sSet, sWhere, bLogOut)
            End If

        Next

        oOldDB.DBClose()

    End Sub

    ''' <summary>
    ''' DB変換処理（面付設定番号対応）
    ''' </summary> 
    ''' <param name="sTableFrom">移行元テーブル名</param>
    ''' <param name="sTableTo">移行先テーブル（クラス名）</param>
    ''' <remarks></remarks>
    Private Sub ls_DataBase_Convert_NumChgMode(ByVal sTableFrom As String _
                                    , ByVal sTableTo As String _
                                    , Optional ByVal bLogOut As Integer = -1)

        ' For every pattern row, the lNumChgMode of the manuscript sharing its pattern ID and
        ' print side is copied onto it; this needs a connection to the new database as well as the
        ' old one.
        Dim oOldDB As New clsDBConnection
        Dim oNewDB As New clsDBConnection
        Dim oOldTable As clsDataTable
        Dim oNewTable As clsDataTable

        Dim sSet As String
        Dim sWhere As String
        Dim sID As String
        Dim sSide As String
        Dim dt As System.Data.DataTable
        Dim sNumChgMode As String

        oOldDB.DB_Init(sConnectionString)
        ' The new database is opened through DBConnect rather than the stored string, because
        ' pattern rows are read and updated there.
        oNewDB.DBConnect()

        oOldTable = New clsDataTable(sTableFrom, oOldDB)
        oNewTable = New clsDataTable(sTableTo, oNewDB)

        'パターンテーブルのlID、lPrintSideをもとに回す
        oNewTable.DBSelect(, "lPrintSide,lID")

        '移行元のデータ数分ループし、移行元と同じデータを移行先にセットする
        For Each dr As System.Data.DataRow In oNewTable.GetAllRows()

            sID = gf_DataRow_GetData(dr, "lID")
            sSide = gf_DataRow_GetData(dr, "lPrintSide")

            'パターンIDに紐付く原稿のlPrintSideをもとに抽出２レコード以上の場合はlGenkoID降順1個目を採用
            sWhere = "lPatternID=" & sID & " and lPrintSide=" & sSide
            ' When several manuscripts match, the one with the highest lGenkoID wins because it is
            ' first in descending order; a pattern with no matching manuscript keeps its current
            ' value.
            dt = oOldTable.DBSelect(sWhere, "lGenkoID desc")

            'lNumChgModeが１件以上存在する場合
            If dt.Rows.Count > 0 Then

                '原稿の面付設定番号を取り出し
                sNumChgMode = gf_DataRow_GetData(dt.Rows(0), "lNumChgMode")
                '面付設定と印刷面に紐づいた原稿が存在した場合、原稿より面付設定をコピー
                sSet = "lNumChgMode=" & sNumChgMode
                sWhere = "lID=" & sID & " and lPrintSide=" & sSide
                oNewTable.DBUpdate(sSet, sWhere, bLogOut)

            End If

        Next

        oNewDB.DBClose()
        oOldDB.DBClose()

    End Sub

    ''' <summary>
    ''' DB変換処理（履歴テーブル　単ルビデータ 変換用）
    ''' </summary>
    ''' <param name="sMonoRubi">変換前の単ルビデータ</param>
    Private Function lf_DataBase_Convert_MonoRubi(ByVal sMonoRubi As String) As String

        ' Converts old ruby markup into the "@\" comma list. Entries end with "}", and within an
        ' entry the part after the first "!" is the ruby. Example: "A!x}B!y}" gives "@\x,y". Input
        ' without "}" returns an empty string, which the callers treat as no change.
        Dim sRet As String = ""
        Dim sRubi() As String
        Dim sSplit() As String
        Dim sTemp As String

        If sMonoRubi <> "" Then

            'ルビごとに分割
            sSplit = sMonoRubi.Split("}")

            'ルビがある場合
            If sSplit.Count > 1 Then

                'ひらがなごとに分割
                sTemp = ""
                ' The last split piece is skipped because it is the text after the final "}". An
                ' entry without "!" adds nothing, and a comma is added only once the list already
                ' has text.
                For iRubiLoop As Integer = 0 To sSplit.Count - 2
                    sRubi = sSplit(iRubiLoop).Split("!")

                    If sTemp <> "" Then sTemp = sTemp + ","

                    '変換前のルビの2項目がルビ情報
                    If sRubi.Count > 1 Then sTemp = sTemp + sRubi(1)

                Next

                '@を追加
                sTemp = "@\" + sTemp

                sRet = sTemp

            End If

        End If

        Return sRet

    End Function

    ''' <summary>
    ''' DB変換処理（引用テーブル用）
    ''' </summary>
    ''' <param name="sTableFrom">移行元テーブル名</param>
    ''' <param name="sColumn">移行先の種別（カラム名）</param>
    ''' <remarks></remarks>
    Private Function lf_DataBase_Convert_Inyo(ByVal sTableFrom As String _
    , ByVal sColumn As String, ByVal iID As Integer _
    , Optional ByVal bNewTableClear As Boolean = False, Optional ByVal bLogOut As Boolean = True) As Integer

        ' Copies every row of one old lookup table into tblInyo, tagging each with sColumn as its
        ' type and numbering lID from iID onward; the target is cleared only when bNewTableClear
        ' is True.
        Dim oOldDB As New clsDBConnection
        Dim dNewTable As New System.Data.DataTable

        oOldDB.DB_Init(sConnectionString)

        Dim oOldTable As clsDataTable = New clsDataTable(sTableFrom, oOldDB)
        Dim oNewTable As clsDataTable = New clsDataTable("tblInyo", Nothing)
        Dim drNewRow As System.Data.DataRow
        Dim sColName As String

        '移行元のデータを全取得
        oOldTable.DBSelect()

        '新テーブルを初期化
        If bNewTableClear Then oNewTable.DBDelete("1=1")

        'データをセット
        dNewTable.Clear()

        '列のコピー
        dNewTable = oNewTable.TableValue.Clone()

        '移行元のデータ数分ループし、移行元と同じデータを移行先にセットする
        For Each drOld As System.Data.DataRow In oOldTable.GetAllRows()

            '行を追加
            drNewRow = dNewTable.NewRow()

            '移行元のテーブルの項目をすべて移行先の項目にセットする
            For Each dc As System.Data.DataColumn In drOld.Table.Columns

                sColName = dc.ColumnName

                '移行先の項目と一致する場合にはセット
                If drNewRow.Table.Columns.Contains(sColName) Then
                    drNewRow.Item(sColName) = drOld(sColName)
                End If

            Next

            ' lID comes from the running counter, not from the old row, so the same old ID
            ' appearing in different source tables cannot collide in tblInyo.
            drNewRow.Item("lID") = iID
            drNewRow.Item("sType") = sColumn

            iID = iID + 1

            dNewTable.Rows.Add(drNewRow)

        Next

        oNewTable.TableValue = dNewTable

        'データ行がない場合ないで追加される。
        'データ行がある場合だとDBUpdateになる。
        'なお、スキーマ更新は行わない。
        oNewTable.DBInsert(bLogOut)

        oOldDB.DBClose()

        ' Returns the ID after the last row written, or the same iID when the old table was empty,
        ' ready for the next caller.
        Return iID

    End Function

    ''' <summary>
    ''' DB変換処理（履歴テーブル用）
    ''' </summary>
    ''' <param name="sTableFrom">移行元テーブル名</param>
    ''' <remarks></remarks>
    Private Sub ls_DataBase_Convert_Rireki(ByVal sTableFrom As String, Optional ByVal bLogOut As Boolean = True)

        ' Splits each old history row, read in lRowNo order, into four history tables that share
        ' one lID per old row; all four targets are cleared first and inserted at the end.
        Dim oOldDB As New clsDBConnection
        Dim dNewTable0 As New System.Data.DataTable
        Dim dNewTable1 As New System.Data.DataTable
        Dim dNewTable2 As New System.Data.DataTable
        Dim dNewTable3 As New System.Data.DataTable

        oOldDB.DB_Init(sConnectionString)

        Dim oOldTable As clsDataTable = New clsDataTable(sTableFrom, oOldDB)
        Dim oNewTable0 As clsDataTable = New clsDataTable("tblRirekiGenko", Nothing)
        Dim oNewTable1 As clsDataTable = New clsDataTable("tblRirekiMoskm", Nothing)
        Dim oNewTable2 As clsDataTable = New clsDataTable("tblRirekiPartsFile", Nothing)
        Dim oNewTable3 As clsDataTable = New clsDataTable("tblRirekiAddress", Nothing)

        Dim drNewRow0 As System.Data.DataRow
        Dim drNewRow1 As System.Data.DataRow
        Dim drNewRow2 As System.Data.DataRow
        Dim drNewRow3 As System.Data.DataRow

        Dim sColName As String
        Dim iID As Integer
        Dim lValue As Long
        Dim iPrintSide As Integer
        Dim sValue As String
        Dim sTmpVal As String

        '移行元のデータを全取得
        oOldTable.DBSelect(, "lRowNo")

        '新テーブルを初期化
        oNewTable0.DBDelete("1=1")
        oNewTable1.DBDelete("1=1")
        oNewTable2.DBDelete("1=1")
        oNewTable3.DBDelete("1=1")

        '行数のカウント
        iID = 1

        'データをセット
        dNewTable0.Clear()
        dNewTable1.Clear()
        dNewTable2.Clear()
        dNewTable3.Clear()

        '列のコピー
        dNewTable0 = oNewTable0.TableValue.Clone()
        dNewTable1 = oNewTable1.TableValue.Clone()
        dNewTable2 = oNewTable2.TableValue.Clone()
        dNewTable3 = oNewTable3.TableValue.Clone()


        '移行元のデータ数分ループし、移行元と同じデータを移行先にセットする
        For Each drOld As System.Data.DataRow In oOldTable.GetAllRows()

            '行を追加
            drNewRow0 = dNewTable0.NewRow()
            drNewRow1 = dNewTable1.NewRow()
            drNewRow2 = dNewTable2.NewRow()
            drNewRow3 = dNewTable3.NewRow()

            '初期データセット（日付）
            drNewRow1.Item("dMoskmDate") = "1980-01-01"
            ' These defaults go into the order-history row before the column copy, so any
            ' same-named old column overrides them.
            drNewRow1.Item("dLastPrintDate") = "1980-01-01"
            drNewRow1.Item("lPrintSide") = 0
            drNewRow1.Item("lGenkoID") = 0


            '移行元のテーブルの項目をすべて移行先の項目にセットする
            For Each dc As System.Data.DataColumn In drOld.Table.Columns

                sColName = dc.ColumnName

                '移行先の項目と一致する場合にはセット
                If drNewRow0.Table.Columns.Contains(sColName) Then
                    drNewRow0.Item(sColName) = drOld(sColName)
                End If
                If drNewRow1.Table.Columns.Contains(sColName) Then
                    drNewRow1.Item(sColName) = drOld(sColName)
                End If
                If drNewRow2.Table.Columns.Contains(sColName) Then
                    drNewRow2.Item(sColName) = drOld(sColName)
                End If
                If drNewRow3.Table.Columns.Contains(sColName) Then
                    drNewRow3.Item(sColName) = drOld(sColName)
                End If

            Next

            ' One counter value is shared by all four rows built from the same old row, which is
            ' what links them to each other.
            drNewRow1.Item("lID") = iID
            drNewRow0.Item("lID") = iID
            drNewRow2.Item("lID") = iID
            drNewRow3.Item("lID") = iID

            lValue = 0
            ' The genko ID of the other three rows is taken from the order-history row's copied
            ' lMoskmID; Val converts it, and an empty value gives 0.
            sTmpVal = gf_DataRow_GetData(drNewRow1, "lMoskmID")

            If sTmpVal <> "" Then
                lValue = Val(sTmpVal)
            End If

            drNewRow0.Item("lGenkoID") = lValue
            drNewRow2.Item("lGenkoID") = lValue
            drNewRow3.Item("lGenkoID") = lValue

            '貴社名 
            drNewRow1.Item("sMoskmKaisyaNm") = drOld("sMoskmKaisya")

            ' sSeikyuID is copied only when the old table has the column and the
            ' history-aggregation setting is "1".
            If drOld.Table.Columns.Contains("sSeikyu") Then
                '請求先 集計オプションチェック
                If gf_Config_Get(ConfigKeys.Selralin_RirekiShukei) = "1" Then
                    drNewRow1.Item("sSeikyuID") = drOld("sSeikyu")
                End If
            End If

            '外面両面フラグ
            If drOld.Table.Columns.Contains("lOutside") Then

                '旧テーブルの場合
                drNewRow0.Item("lPrintSide") = 0
                ' An old table with an lOutside column is treated as the old layout. Its row
                ' becomes the front side (lPrintSide 0), and extra back-side rows (lPrintSide 1)
                ' with the same lID are added to the manuscript, parts and address tables, so
                ' those tables get two rows per old row while the order table gets one.
                drNewRow2.Item("lPrintSide") = 0
                drNewRow3.Item("lPrintSide") = 0

                'テーブルに追加
                dNewTable0.Rows.Add(drNewRow0)
                dNewTable1.Rows.Add(drNewRow1)
                dNewTable2.Rows.Add(drNewRow2)
                dNewTable3.Rows.Add(drNewRow3)

                ''''''''''''''''''''''''''''''''''''''''''
                '履歴原稿（裏面）
                drNewRow0 = dNewTable0.NewRow()
                drNewRow0.Item("lID") = iID
                drNewRow0.Item("lGenkoID") = lValue
                drNewRow0.Item("lPrintSide") = 1

                sValue = gf_DataRow_GetData(drOld, "lUPatternID")
                drNewRow0.Item("lPatternID") = Val(sValue)

                drNewRow0.Item("sPatternName") = drOld("sUPatternName")
                drNewRow0.Item("sKaisyaNm") = drOld("sUKaisyaNm")
                drNewRow0.Item("sSosikiNm") = drOld("sUSosikiNm")
                drNewRow0.Item("sBusyoNm1") = drOld("sUBusyoNm1")
                drNewRow0.Item("sBusyoNm2") = drOld("sUBusyoNm2")
                drNewRow0.Item("sBusyoNm3") = drOld("sUBusyoNm3")

                drNewRow0.Item("sYakuNm1") = drOld("sUYakuNm1")
                drNewRow0.Item("sYakuNm2") = drOld("sUYakuNm2")

                drNewRow0.Item("sSikakuNm1") = drOld("sUSikakuNm1")
                drNewRow0.Item("sSikakuNm2") = drOld("sUSikakuNm2")
                drNewRow0.Item("sNameSei") = drOld("sUNameSei")
                drNewRow0.Item("sNameMei") = drOld("sUNameMei")

                'tblRirekiGenko作成
                dNewTable0.Rows.Add(drNewRow0)

                ''''''''''''''''''''''''''''''''''''''''''
                '履歴パーツファイル(裏面)
                drNewRow2 = dNewTable2.NewRow()

                drNewRow2.Item("lID") = iID
                drNewRow2.Item("lGenkoID") = lValue
                drNewRow2.Item("lPrintSide") = 1

                dNewTable2.Rows.Add(drNewRow2)

                ''''''''''''''''''''''''''''''''''''''''''
                '履歴住所(裏面)
                drNewRow3 = dNewTable3.NewRow()

                drNewRow3.Item("lID") = iID
                drNewRow3.Item("lGenkoID") = lValue
                drNewRow3.Item("lPrintSide") = 1

                dNewTable3.Rows.Add(drNewRow3)

            Else
                '新テーブルの場合
                iPrintSide = drNewRow0.Item("lPrintSide")
                drNewRow0.Item("lPrintSide") = 0
                drNewRow2.Item("lPrintSide") = 0
                drNewRow3.Item("lPrintSide") = 0

                ' In the new layout, the old lPrintSide value is moved to the order row as the
                ' side mode: 0 gives outside 0 and print side 0, 1 gives 0 and 1, and 2 gives 1
                ' and 1. Any other value is stored as lOutSide, and lPrintSide keeps its copied
                ' value; the other three rows are always set to side 0.
                Select Case iPrintSide
                    Case 0
                        '片面（外面）
                        drNewRow1.Item("lOutSide") = 0
                        drNewRow1.Item("lPrintSide") = 0
                    Case 1
                        '片面（内面）
                        drNewRow1.Item("lOutSide") = 0
                        drNewRow1.Item("lPrintSide") = 1
                    Case 2
                        '両面
                        drNewRow1.Item("lOutSide") = 1
                        drNewRow1.Item("lPrintSide") = 1
                    Case Else
                        drNewRow1.Item("lOutSide") = iPrintSide
                End Select


                dNewTable0.Rows.Add(drNewRow0)
                dNewTable1.Rows.Add(drNewRow1)
                dNewTable2.Rows.Add(drNewRow2)
                dNewTable3.Rows.Add(drNewRow3)
            End If

            iID = iID + 1

        Next

        oNewTable0.TableValue = dNewTable0
        oNewTable1.TableValue = dNewTable1
        oNewTable2.TableValue = dNewTable2
        oNewTable3.TableValue = dNewTable3

        'データ行がない場合ないで追加される。
        'データ行がある場合だとDBUpdateになる。
        'なお、スキーマ更新は行わない。
        oNewTable0.DBInsert(bLogOut)
        ' Each of the four tables gets its own DBInsert, in a fixed order; a failure partway
        ' leaves the earlier tables written and the later ones emptied.
        oNewTable1.DBInsert(bLogOut)
        oNewTable2.DBInsert(bLogOut)
        oNewTable3.DBInsert(bLogOut)

        oOldDB.DBClose()

    End Sub

    ''' <summary>
    ''' DB変換処理（外字登録テーブル）
    ''' </summary>
    ''' <param name="iGaijiIDCount">外字登録テーブルUID</param>
    ''' <param name="iGaijiType">外字タイプ</param>
    ''' <param name="sFontCode">変換前の外字文字コード</param>
    ''' <param name="dNewTable">登録したい外字登録テーブル</param>
    ''' <param name="dOldRow">旧データ行</param>
    ''' <overView>文字コード変換処理を含む外字登録テーブル更新</overView>
    Private Sub ls_Gaiji_AddTable(ByVal iGaijiIDCount As Integer, ByVal iGaijiType As Integer, ByVal sFontCode As String, ByRef dNewTable As System.Data.DataTable, ByRef dOldRow As System.Data.DataRow)

        ' Builds one character-registration row from the old row's same-named columns, converting
        ' both the parent code and the given code to Unicode unless the configured code is
        ' Shift-JIS.
        Dim drNewRow As System.Data.DataRow
        Dim sColName As String      '旧カラム名
        Dim sENV As String = ""     'コード変換結果
        Dim sTmpText As String      '一時文字列

        '外字のデータを１レコードずつ変換する
        drNewRow = dNewTable.NewRow()

        '旧データの同名項目をコピーして登録行を構成
        For Each dc As System.Data.DataColumn In dOldRow.Table.Columns

            sColName = dc.ColumnName

            If drNewRow.Table.Columns.Contains(sColName) Then
                drNewRow.Item(sColName) = dOldRow.Item(sColName)
            End If

        Next

        ' lID and lGaijiType come from the caller's counter and slot number, overriding any copied
        ' values.
        drNewRow.Item("lID") = iGaijiIDCount
        drNewRow.Item("lGaijiType") = iGaijiType

        '親文字コード用のコード変換
        sTmpText = drNewRow.Item("sFontCode")

        '文字が存在する場合
        If sTmpText <> "" Then

            ' The parent code conversion applies to the copied sFontCode column; when it fails, an
            ' error message is shown and the unconverted code stays in the row.
            If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                drNewRow.Item("sFontCode") = sTmpText
            Else
                If (mdGaiji.gf_CharCodeConvert_From_ShiftJis_To_Unicode(sTmpText, sENV)) Then
                    drNewRow.Item("sFontCode") = sENV
                Else
                    mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "親文字コード：" + sTmpText + " の変換に失敗しました。")
                End If
            End If

        End If

        '文字コード変換
        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            drNewRow.Item("sConvFontCode") = sFontCode
        Else
            ' A failed conversion of the slot's code shows an error but leaves sConvFontCode
            ' unset; the row is still added below.
            If (mdGaiji.gf_CharCodeConvert_From_ShiftJis_To_Unicode(sFontCode, sENV)) Then
                drNewRow.Item("sConvFontCode") = sENV
            Else
                mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "文字コード：" + sFontCode + " の変換に失敗しました。")
            End If
        End If

        '外字登録テーブルに行を追加する
        dNewTable.Rows.Add(drNewRow)

    End Sub

    ''' <summary>
    ''' INIファイル変換処理
    ''' </summary>
    ''' <param name="sIniFileName">変換対象INIファイル名フルパス</param>
    ''' <remarks></remarks>
    Private Sub ls_Data_Convert_Offset(ByVal sIniFileName As String, Optional ByVal bLogOut As Boolean = True)

        ' Rebuilds tblOffset from the OFFSET section of the copied INI file; the table is cleared
        ' first, so an INI with no valid entries leaves it empty after the insert.
        Dim dtLocalDB As New System.Data.DataTable
        Dim drLocalDB As System.Data.DataRow
        Dim sRtnString As String

        ' The API writes into this 1024-character buffer and ends the value with a null character;
        ' the text before the first null is the value, so the reused buffer's leftover tail is
        ' ignored.
        Dim byData As String = New String(" ", 1024)

        Dim sKey As String

        Dim oNewTable As clsDataTable

        '接続クラス
        oNewTable = New clsDataTable("tblOffset", Nothing)

        'ローカルDB(テーブル)からオフセットテーブルを削除
        oNewTable.DBDelete("1=1")

        'データをセット
        dtLocalDB.Clear()
        dtLocalDB = oNewTable.TableValue.Clone()

        '■INIファイル情報を読み込みます
        Dim iCnt As Integer
        Dim iRowCnt As Integer

        iCnt = 1
        iRowCnt = 1
        ' Keys are read as LIST_STRECH_01, LIST_STRECH_02 and so on until the first key whose
        ' value is empty; entries after a gap in the numbering are never read.
        Do

            sRtnString = ""

            '累積データキー生成
            sKey = "LIST_STRECH_" + Format(iCnt, "00")

            GetPrivateProfileString("OFFSET", sKey, "", byData, byData.Length, sIniFileName)
            sRtnString = byData.Substring(0, byData.IndexOf(vbNullChar))

            iCnt = iCnt + 1

            '累積情報がなくなった時点で終了
            If sRtnString <> "" Then

                Dim sSplit() As String

                sSplit = sRtnString.Split("|")

                ' Only a value with exactly nine pipe-separated parts becomes a row, and lID
                ' counts accepted rows only. Example: if key 02 has eight parts, key 03 still gets
                ' lID 2.
                If sSplit.Count = 9 Then

                    '行を追加
                    drLocalDB = dtLocalDB.NewRow()

                    drLocalDB.Item("lID") = iRowCnt
                    drLocalDB.Item("sName") = sSplit(0)
                    drLocalDB.Item("dOffset_OmoteX") = sSplit(1)
                    drLocalDB.Item("dOffset_OmoteY") = sSplit(2)
                    drLocalDB.Item("dOffset_UraX") = sSplit(3)
                    drLocalDB.Item("dOffset_UraY") = sSplit(4)
                    drLocalDB.Item("dZoom_OmoteT") = sSplit(5)
                    drLocalDB.Item("dZoom_OmoteY") = sSplit(6)
                    drLocalDB.Item("dZoom_UraT") = sSplit(7)
                    drLocalDB.Item("dZoom_UraY") = sSplit(8)

                    iRowCnt = iRowCnt + 1

                    dtLocalDB.Rows.Add(drLocalDB)

                End If

            End If

        Loop Until (sRtnString = "")

        ' The collected rows replace the table's contents and are written with one DBInsert.
        oNewTable.TableValue = dtLocalDB

        '■データベースへインサート
        oNewTable.DBInsert(bLogOut)

    End Sub

End Module
