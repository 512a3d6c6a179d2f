''' <summary>
''' CSV自動インポート（バックグラウンド / 簡易版の一発取込）
''' 設定は ConfigKeys.AutoCSVImport_*。Import_* は ImportCount 件分、キー名に番号1～ImportCountを付けて持ち（例：Import_Folder1）、
''' 1件ごとに「フォルダ内の拡張子ImportExtのファイルを、インポート定義DefineNameで取込む」。
''' 取込はCSV取込画面（frmCSVImport）と同じ手順（mdImport）で行う。
''' </summary>
Public Class clsAutoCSVImport

    ''' <summary>1件分のインポート設定</summary>
    Private Structure T_AutoImportSetting
        ''' <summary>
        ''' Each field holds one numbered setting as read from the configuration and trimmed, except
        ''' sDefineID, which is looked up in tblCSVImportDef by name during AutoCSVSettingLoad and
        ''' stays "" when no row matches.
        ''' </summary>
        Dim sDefineName As String       'インポート定義名（tblCSVImportDef.sName）
        Dim sDefineID As String         'インポート定義ID（tblCSVImportDef.lID）
        Dim sOrgaID As String           '組織ID
        ''' <summary>
        ''' AutoCSVSettingLoad stores only "0" or "1" here: any value other than exactly "1",
        ''' including blank, becomes "0".
        ''' </summary>
        Dim sPrintSide As String        '0:片面 1:両面
        Dim sOmotePatternID As String   '表面パターンID
        Dim sUraPatternID As String     '裏面パターンID
        Dim sFolder As String           '取込フォルダ
    End Structure

    '設定エラー内容
    Public _lstSettingError As New List(Of String)

    ''' <summary>
    ''' Rebuilt by each AutoCSVSettingLoad, in config-number order, and read by AutoImport, so
    ''' AutoImport works on whatever the most recent load stored; before any load it is empty and
    ''' AutoImport finds no files.
    ''' </summary>
    Private _lstSetting As New List(Of T_AutoImportSetting)

    ''' <summary>バックグラウンドでの自動インポート有効</summary>
    Public Property BackGroundEnable As Boolean

    ''' <summary>
    ''' 自動インポート設定の読込
    ''' </summary>
    ''' <returns>True:設定エラーなし、かつ自動インポート有効（AutoImport=1）</returns>
    Public Function AutoCSVSettingLoad() As Boolean
        Dim iCount As Integer
        Dim sDefineName() As String
        Dim sOrgaID() As String
        Dim sPrintSide() As String
        Dim sOmote() As String
        Dim sUra() As String
        Dim sFolder() As String
        Dim tSetting As T_AutoImportSetting
        Dim cImportDef As clsDataTable
        Dim dt As DataTable

        ' Both lists are emptied so a reload starts from scratch; errors left from an earlier load
        ' would otherwise keep blocking AutoImport.
        _lstSettingError.Clear()
        _lstSetting.Clear()

        ' Val yields 0 for blank or non-numeric text, so a missing ImportCount stops the load here
        ' with a single error and no per-setting checks.
        iCount = CInt(Val(gf_Config_Get(ConfigKeys.AutoCSVImport_ImportCount)))
        If iCount <= 0 Then
            _lstSettingError.Add(My.Resources.Msg_E_Config_Fail & "（" & ConfigKeys.AutoCSVImport_ImportCount & "）")
            Return False
        End If

        ' Each array has iCount entries, and index i holds the key with suffix i+1; with iCount 2
        ' this reads Import_DefineName1 and Import_DefineName2.
        sDefineName = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_DefineName, iCount)
        sOrgaID = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_OrgaID, iCount)
        sPrintSide = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_PrintSide, iCount)
        sOmote = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_OmotePatternID, iCount)
        sUra = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_UraPatternID, iCount)
        sFolder = ls_GetSettingList(ConfigKeys.AutoCSVImport_Import_Folder, iCount)

        ' All import definitions are read once, ordered by lID, and then matched for every
        ' numbered setting, instead of querying once per setting.
        cImportDef = New clsDataTable("tblCSVImportDef", Nothing)
        cImportDef.DBSelect("", "lID", Nothing, 0, False)
        dt = cImportDef.TableValue

        For i As Integer = 0 To iCount - 1
            tSetting = New T_AutoImportSetting
            tSetting.sDefineName = sDefineName(i)
            tSetting.sOrgaID = sOrgaID(i)
            ' A blank or unexpected value such as "2" falls back to single-sided "0".
            tSetting.sPrintSide = IIf(sPrintSide(i) = "1", "1", "0")
            tSetting.sOmotePatternID = sOmote(i)
            tSetting.sUraPatternID = sUra(i)
            tSetting.sFolder = sFolder(i)

            'インポート定義
            tSetting.sDefineID = ""
            ' Only a row whose name matches and whose lSubNo is "1" counts; because rows are
            ' ordered by lID, the lowest matching lID wins if several match.
            For Each dr As DataRow In dt.Rows
                If gf_DataRow_GetData(dr, "sName") = tSetting.sDefineName And gf_DataRow_GetData(dr, "lSubNo") = "1" Then
                    tSetting.sDefineID = gf_DataRow_GetData(dr, "lID")
                    Exit For
                End If
            Next
            ' A blank name and a name with no matching row produce the same error text, with the
            ' configured name appended.
            If tSetting.sDefineName = "" Or tSetting.sDefineID = "" Then
                _lstSettingError.Add(My.Resources.Msg_E_CSVImport_NoRelation & "（" & ConfigKeys.AutoCSVImport_Import_DefineName & "：" & tSetting.sDefineName & "）")
            End If

            '取込フォルダ
            If tSetting.sFolder = "" OrElse Not IO.Directory.Exists(tSetting.sFolder) Then
                ' Reached both for a blank folder setting and for a folder that does not exist at
                ' load time.
                _lstSettingError.Add(My.Resources.Msg_E_FolderSelect_NonExist & "（" & ConfigKeys.AutoCSVImport_Import_Folder & "：" & tSetting.sFolder & "）")
            End If

            'パターン（両面の場合は裏面も必須）
            If tSetting.sOmotePatternID = "" Then
                _lstSettingError.Add(My.Resources.Msg_E_Config_Fail & "（" & ConfigKeys.AutoCSVImport_Import_OmotePatternID & "）")
            End If
            ' The back pattern is only required when the setting is double-sided; single-sided
            ' settings may leave it blank.
            If tSetting.sPrintSide = "1" And tSetting.sUraPatternID = "" Then
                _lstSettingError.Add(My.Resources.Msg_E_Config_Fail & "（" & ConfigKeys.AutoCSVImport_Import_UraPatternID & "）")
            End If

            ' The setting is kept even when it produced errors; this is harmless because any error
            ' makes AutoImport return without importing anything.
            _lstSetting.Add(tSetting)
        Next

        ' One bad setting blocks every setting, not just its own; all messages are logged on one
        ' line joined by " / ".
        If _lstSettingError.Count > 0 Then
            clsLog.info("CSV自動インポート　設定エラー：" & String.Join(" / ", _lstSettingError))
            Return False
        End If

        ' When the settings are valid but AutoImport is not "1", this returns False with
        ' _lstSettingError empty, so callers can tell "disabled" apart from "misconfigured" by
        ' checking that list.
        Return gf_Config_Get(ConfigKeys.AutoCSVImport_AutoImport) = "1"
    End Function

    ''' <summary>
    ''' 番号付きの設定値（キー1～iCount）を配列で返す
    ''' </summary>
    Private Function ls_GetSettingList(sKey As String, iCount As Integer) As String()
        ' VB array bounds are upper indexes, so this gives exactly iCount elements; callers pass
        ' iCount only after checking it is above 0.
        Dim sRet(iCount - 1) As String

        For i As Integer = 0 To iCount - 1
            ' Trimming keeps stray spaces from breaking the definition-name match and the folder
            ' existence check.
            sRet(i) = gf_Config_Get(sKey & (i + 1)).Trim()
        Next
        Return sRet
    End Function

    ''' <summary>
    ''' 自動インポート実行（設定ごとに取込フォルダのファイルを取込む）
    ''' </summary>
    ''' <returns>エラー内容（0件なら成功）</returns>
    Public Function AutoImport() As List(Of String)
        Dim lstError As New List(Of String)
        Dim lstResult As New List(Of String)
        Dim lstFile As List(Of String)
        Dim sExt As String
        Dim sResultFile As String

        ' Setting errors are returned unchanged, and no folder is touched.
        If _lstSettingError.Count > 0 Then
            lstError.AddRange(_lstSettingError)
            Return lstError
        End If

        ' The extension is normalised before listing files: blank becomes ".csv", "txt" becomes
        ' ".txt", and ".tsv" is kept as is.
        sExt = gf_Config_Get(ConfigKeys.AutoCSVImport_ImportExt)
        If sExt = "" Then sExt = ".csv"
        If Not sExt.StartsWith(".") Then sExt = "." & sExt

        For Each tSetting As T_AutoImportSetting In _lstSetting
            lstFile = gf_File_GetFolderAllFile(tSetting.sFolder, sExt, True, False, False, Nothing)
            For Each sFile As String In lstFile
                clsLog.info("CSV自動インポート　ファイル：" & sFile)
                ' ls_ImportFile appends its own messages to lstError and lstResult; only files
                ' that import successfully are deleted or moved, so failed files stay in the
                ' folder and are picked up again on the next run.
                If ls_ImportFile(sFile, tSetting, lstError, lstResult) Then
                    'インポート後はファイルを削除、またはBackフォルダへ移動
                    If gf_Config_Get(ConfigKeys.AutoCSVImport_FileDeleteAfterImport) = "1" Then
                        gf_File_Delete(sFile)
                    Else
                        ' Without FileDeleteAfterImport set to "1", the imported file is moved
                        ' into the Back\ folder instead of being deleted.
                        gf_File_MoveUnderFolder(sFile, "Back\", "")
                    End If
                End If
            Next
        Next

        '処理結果テキストの出力・表示
        If gf_Config_Get(ConfigKeys.AutoCSVImport_ShowImportTextAfterImport) = "1" And lstResult.Count > 0 Then
            ' Result files go to an AutoCSVImport\ folder under the path returned for
            ' BCPInstallPath, and the folder is created before saving.
            sResultFile = gf_FileFolder_Get("BCPInstallPath", False) & "AutoCSVImport\"
            Call gf_Folder_Create(sResultFile)
            ' The %DATETIME% placeholder in the file-name template is replaced by the current time
            ' in C_DATETIME_FORMAT2, so each run writes its own file.
            sResultFile &= C_FILE_AutoCSVImportResultTime.Replace("%DATETIME%", Format(Now, C_DATETIME_FORMAT2))
            ' Notepad is started only when the result text was saved, using the configured
            ' character code.
            If gf_TextFile_Save(sResultFile, lstResult, False, gf_Config_Get(ConfigKeys.CharCode), False) Then
                Call ProcessStart(gf_FileFolder_Get("Notepad.exe", False), sResultFile, False, False, False)
            End If
        End If

        ' An empty list means every file found was imported, or that no files were found.
        Return lstError
    End Function

    ''' <summary>
    ''' 1ファイルの取込（CSV取込画面と同じ手順）
    ''' </summary>
    Private Function ls_ImportFile(sFile As String, tSetting As T_AutoImportSetting, ByRef lstError As List(Of String), ByRef lstResult As List(Of String)) As Boolean
        Dim cCSV As New clsCSV
        Dim cImportColumn As New clsDataTable("tblCSVImportColumn", Nothing)
        Dim cImportDef As New clsDataTable("tblCSVImportDef", Nothing)
        Dim lstConvertSetting As New List(Of mdImport.T_CSVConvertSetting)
        Dim dicRelation As New Dictionary(Of Integer, Integer)
        ' Maps each tblCSVImportColumn lID to the position of that column in lstMSDHeader; both
        ' are filled in the same loop, so a position means the same column in each.
        Dim dicRowNoDBColExchange As New Dictionary(Of Integer, Integer)
        Dim lstMSDHeader As New List(Of String)
        Dim lstNewRow As List(Of Dictionary(Of Integer, String))
        Dim dicNewRow As New Dictionary(Of Integer, String)
        Dim lstErrMsg As New List(Of String)
        Dim bHeader As Boolean
        Dim lSeqNo As Long = 0
        Dim sLine As String
        Dim iIndex As Integer

        ' The file is parsed without header padding, and blank lines are skipped.
        If Not cCSV.CSVFileOpen(sFile, False, False) Then
            lstError.Add(My.Resources.Msg_E_File_Read & "：" & sFile)
            Return False
        End If

        bHeader = (gf_Config_Get(ConfigKeys.AutoCSVImport_IgnoreFirstRow) = "1")
        ' If IgnoreFirstRow is "1", the first line does not count as data; for example a one-line
        ' file gives 1 - 1 = 0 and is rejected as empty.
        If cCSV.csv.Count - IIf(bHeader, 1, 0) <= 0 Then
            lstError.Add(My.Resources.Msg_E_Regist_ZeroData & "：" & sFile)
            Return False
        End If

        'インポート定義（列の表示順 → 関連付け・変換設定）
        cImportColumn.DBSelect("lType=1", "lID", Nothing, 0, False)
        ' iIndex follows the lID order of the type-1 column rows; for example the third row read
        ' maps its lID to 2, and lstMSDHeader(2) holds its DB column name.
        iIndex = 0
        For Each dr As DataRow In cImportColumn.TableValue.Rows
            dicRowNoDBColExchange.Add(dr("lID"), iIndex)
            lstMSDHeader.Add(dr("sDBColName"))
            iIndex += 1
        Next
        ' Definitions are reread for every file, and dicRelation is checked right after; if it
        ' holds nothing for this definition ID, the file is rejected before any data is changed.
        cImportDef.DBSelect("", "lID", Nothing, 0, False)
        LoadCSVImportDef(cImportDef, lstConvertSetting, dicRelation, dicRowNoDBColExchange, tSetting.sDefineID)
        If dicRelation.Count <= 0 Then
            lstError.Add(My.Resources.Msg_E_CSVImport_NoRelation & "：" & tSetting.sDefineName)
            Return False
        End If

        ' cCSV.csv returns the parsed list itself, so every step below edits the parsed rows in
        ' place.
        lstNewRow = cCSV.csv

        ' The header is built from the relations before any values are set or converted, because
        ' the later calls look columns up by name.
        Call MakeCSVHeader(lstNewRow, dicNewRow, dicRelation, lstMSDHeader)
        Call SetCSVHeader(lstNewRow, dicNewRow, bHeader)
        ' The date is today and the time is fixed at "00:00"; the back pattern is passed only for
        ' double-sided settings, otherwise "".
        Call SetDisplayValueToCSV(lstNewRow, tSetting.sOrgaID, Format(Now, "yyyy/MM/dd"), "00:00", "", "", "", tSetting.sPrintSide, tSetting.sOmotePatternID, IIf(tSetting.sPrintSide = "1", tSetting.sUraPatternID, ""))
        Call CSVConvert(lstNewRow, lstConvertSetting, dicRelation)
        ' Name and reading pairs are checked separately for the front columns and for the ura_
        ' back columns.
        Call CSVImportNameRubiSpaceCheck("sNameSei", "sNameMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("sRubiSei", "sRubiMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("ura_sNameSei", "ura_sNameMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("ura_sRubiSei", "ura_sRubiMei", lstNewRow)
        Call CSVImportGaijiFormatConvert(lstNewRow)
        Call CSVImportMonoRubiFormatConvert(lstNewRow)

        'エラーチェック（エラー内容はファイル名_ImportError.txtにも出力）
        If gf_Import_CheckSaveDataValue(sFile, lstNewRow, lstErrMsg, False, True, False) Then
            lstError.Add(My.Resources.Msg_E_Import_Fail & "：" & sFile)
            lstError.AddRange(lstErrMsg)
            Return False
        End If

        ' Nothing is registered unless the checks above passed, and on failure the file stays in
        ' place because False is returned.
        If Not gf_MSD_REGIST(lstNewRow, lSeqNo, False, False, False, True) Then
            clsLog.info("CSV自動インポート　失敗：" & sFile)
            lstError.Add(My.Resources.Msg_E_Import_Fail & "：" & sFile)
            Return False
        End If
        clsLog.info("CSV自動インポート　成功：" & sFile)

        '処理結果（タイトル行 + データ行、%列名% を値に置換）
        sLine = gf_Config_Get(ConfigKeys.AutoCSVImport_ResultTextFormatTitle)
        ' %IMPORT_DATETIME% is replaced by Now converted to text with the current culture, and
        ' %sImportFilePath% by the full file path.
        lstResult.Add(sLine.Replace("%IMPORT_DATETIME%", Now).Replace("%sImportFilePath%", sFile))
        ' Row 0 is treated as the header, whose values are column names; for example a header
        ' {0:"sNameSei"} and a row {0:"ABC"} turn "%sNameSei%" into "ABC".
        For iRow As Integer = 1 To lstNewRow.Count - 1
            sLine = gf_Config_Get(ConfigKeys.AutoCSVImport_ResultTextFormatData)
            For Each iCol As Integer In lstNewRow(0).Keys
                ' A row that lacks a column leaves that column's placeholder unreplaced in the
                ' line.
                If lstNewRow(iRow).ContainsKey(iCol) Then
                    sLine = sLine.Replace("%" & lstNewRow(0)(iCol) & "%", lstNewRow(iRow)(iCol))
                End If
            Next
            lstResult.Add(sLine)
        Next
        ' A blank line separates the results of consecutive files in the result text.
        lstResult.Add("")

        Return True
    End Function

End Class
