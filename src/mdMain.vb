' Starts the desktop application and prepares its working environment before the main list form
' opens. Main initialises visual styles and logging, loads the XML config, and lets CommandProc
' handle command-line switches; some switches open a single dialog or run a backup and then end
' the process. Main then refuses to start if another process with the same name is running, and
' shows a startup form while ProgramStartInit runs. ProgramStartInit checks the license, rebuilds
' work folders, copies templates from the base path, sets up the DLL paths, checks the database
' and applies the BugFix and EditConfig updates. If any of these steps fails, it returns False and
' Main ends.
Imports System.Xml
Imports System.Diagnostics

Module mdMain

    ''' <summary>
    ''' The order of calls matters: visual styles must be set before any form is created, and
    ''' logging is initialised before the config load so that later steps can log. CommandProc runs
    ''' before the duplicate-process check, so a switch such as /backup still works while another
    ''' copy of the application is open.
    ''' </summary>
    Public Sub Main()
        'アプリケーションで既定となるコンテキストボタンを呼び出す  
        Application.EnableVisualStyles()
        'アプリケーションで既定となるテキストレンダー(GDI+)を呼び出す  
        Application.SetCompatibleTextRenderingDefault(False)
        'Log初期化
        clsLog.init()

        'コンフィグファイル(BCPConfig.xml)呼出し
        If Not clsXML.LoadConfig Then
            ' Without a readable config, no later step can get its settings, so the process ends
            ' here.
            mdMessage.ShowMessage("E", My.Resources.Msg_E_ConfigDecrypt_Fail, "")
            End
        End If

        'コマンドライン引数をチェックする
        CommandProc()

        '二重起動か確認する
        Dim objCurrentProcess As Process = Process.GetCurrentProcess()
        Dim strCurrentProcessName As String = objCurrentProcess.ProcessName
        ' GetProcessesByName also returns the current process. With one other copy running, the
        ' array has 2 entries and the check below stops this one.
        Dim lstProcess As Process() = Process.GetProcessesByName(strCurrentProcessName)

        If (lstProcess.Length > 1) Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Program_DoubleExecute, "")
            Exit Sub
        End If
        ' The startup form is only shown and refreshed by hand, with no message loop, so it stays
        ' visible while ProgramStartInit runs synchronously.
        Dim f As New frmStartup
        f.Show()
        f.Refresh()

        'プログラム初期起動
        If Not ProgramStartInit() Then
            End
        End If
        ' This point is reached only when initialisation succeeded. On failure, End stops the
        ' process with the startup form still open.
        f.Close()
        f.Dispose()

        'メイン起動
        Application.Run(New frmGenkoList)

    End Sub

    ''' <summary>
    ''' Runs the startup preparation in a fixed order: license check, clearing and creating folders,
    ''' language, base-path copy, cleanup of leftover files, PrintInfo.dat sync, DLL path setup, log
    ''' pruning, database check, config fixes, lock release and ini repair. It returns True only
    ''' after every step; each failing step leaves through Exit Function.
    ''' </summary>
    Public Function ProgramStartInit() As Boolean
        ' Each Exit Function below returns this False value, which makes Main end the process.
        Dim bResult As Boolean = False

        clsLog.info("BizCardProV5 プログラム起動")
        clsLog.info("xml読込開始:config\BCPConfig.xml")
        'ライセンスチェック
        Dim strBasePath As String = gf_FileFolder_Get("BasePath", False)
        Dim strBCPInstallPath As String = gf_FileFolder_Get("BCPInstallPath", False)

        ' The license is checked before any files or folders are touched, so a failed check leaves
        ' the disk unchanged.
        If Not gf_CheckLicense() Then
            clsLog.Err("ライセンス確認失敗のため、プログラムを終了", Nothing)
            Exit Function
        End If

        '【ユーザー】客先Macからメール取込前提、取込後はすぐptを使うため、オフィス別無しでOK

        'Macメールが残っている場合は削除する
        gf_Mail_Delete()

        'UTFの初期化
        gf_Folder_AllFileDelete(gf_FileFolder_Get("utf\", False))
        ' The utf and work folders are emptied first and then created again below, so both exist,
        ' starting empty, before ls_DllInit passes their paths on.
        gf_Folder_AllFileDelete(gf_FileFolder_Get("work\", False))

        ' Mail folders are created after gf_Mail_Delete has run. On a first start that cleanup
        ' finds no folders and skips them.
        gf_Folder_Create(gf_FileFolder_Get("BCPMail\Mail\", False))        'Macメール保存用
        gf_Folder_Create(gf_FileFolder_Get("BCPMail\MailImport\", False))  'Macメール解析後ptへの移動先
        gf_Folder_Create(gf_FileFolder_Get("BCPMail\Attach\", False))  'Macメール添付ファイル
        gf_Folder_Create(gf_FileFolder_Get("utf\", False))
        gf_Folder_Create(gf_FileFolder_Get("work\", False))
        gf_Folder_Create(gf_FileFolder_Get("PrinterDriverSetting\", False))  'Win11対応
        'プリンタ出力情報ファイル 20250219 
        gf_Folder_Create(gf_FileFolder_Get("PrintInfodat\", False))

        '言語設定
        Dim str言語 As String = gf_Config_Get(ConfigKeys.Language)
        ' An empty language setting keeps the system UI culture.
        If str言語 <> "" Then
            My.Application.ChangeUICulture(str言語)
        End If
        clsLog.info("言語設定：" & str言語)

        'BCPの開始
        'ベースパスが無い場合は、配布ファイルから取り込む
        If strBasePath <> "" Then
            'ベースパスの接続失敗
            If Not IO.Directory.Exists(strBasePath) Then
                ' A base path that is configured but cannot be reached counts as a fatal error,
                ' unlike an empty base path, which takes the Else branch.
                clsLog.info("BasePathの接続に失敗：" & strBasePath)
                mdMessage.ShowMessage("E", My.Resources.Msg_E_BasePath_Fail, strBasePath)
                Exit Function
            Else
                'BasePath直下のftfをBaseにコピー
                clsLog.info("コピー元フォルダ：" & strBasePath)
                clsLog.info("コピー先フォルダ：" & strBCPInstallPath)

                clsLog.info("フォルダのコピー　開始")
                ' The five ftf resource files are copied only if the work\ftf folder could be
                ' created; otherwise this block is skipped without an error.
                If gf_Folder_Create(strBCPInstallPath & "work\ftf\") Then
                    gf_File_Copy(strBasePath & "ftf\NameCard_TT.ftf", strBCPInstallPath & "work\ftf\NameCard_TT.ftf", True)
                    gf_File_Copy(strBasePath & "ftf\FontList.txt", strBCPInstallPath & "work\ftf\FontList.txt", True)
                    gf_File_Copy(strBasePath & "ftf\FontFilePath.txt", strBCPInstallPath & "work\ftf\FontFilePath.txt", True)
                    gf_File_Copy(strBasePath & "ftf\legacy_opentype.dat", strBCPInstallPath & "work\ftf\legacy_opentype.dat", True)
                    gf_File_Copy(strBasePath & "ftf\opentype.dat", strBCPInstallPath & "work\ftf\opentype.dat", True)
                End If

                'BasePathのsystemdefをworkにコピー
                If gf_Folder_Create(strBCPInstallPath & "work\systemdef\") Then
                    ' The systemdef copy goes into the install path's work folder, alongside the
                    ' ftf files copied above.
                    gf_Folder_Copy(strBasePath & "systemdef\", strBCPInstallPath & "work\systemdef\", False)
                End If
                clsLog.info("フォルダのコピー　終了")

                '納品書、受領書をBasePathのフォルダを優先してコピー
                clsLog.info("納品書、受領書のコピー　開始")
                ' Each template is copied only when it exists in the base path, so a template
                ' missing there keeps any copy already in the install path.
                If IO.File.Exists(strBasePath & "納品書.xlsx") Then
                    gf_File_Copy(strBasePath & "納品書.xlsx", strBCPInstallPath & "納品書.xlsx", True)
                End If
                If IO.File.Exists(strBasePath & "受領書.xlsx") Then
                    gf_File_Copy(strBasePath & "受領書.xlsx", strBCPInstallPath & "受領書.xlsx", True)
                End If
                If IO.File.Exists(strBasePath & "内訳明細書.xlsx") Then
                    gf_File_Copy(strBasePath & "内訳明細書.xlsx", strBCPInstallPath & "内訳明細書.xlsx", True)
                End If
                ' Extra templates are copied only when their config flag is exactly "1"; any other
                ' value, including empty, skips them.
                If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
                    If IO.File.Exists(strBasePath & "宛名印刷.xlsx") Then
                        gf_File_Copy(strBasePath & "宛名印刷.xlsx", strBCPInstallPath & "宛名印刷.xlsx", True)
                    End If
                    If IO.File.Exists(strBasePath & "納品一覧表.xlsx") Then
                        gf_File_Copy(strBasePath & "納品一覧表.xlsx", strBCPInstallPath & "納品一覧表.xlsx", True)
                    End If
                    If IO.File.Exists(strBasePath & "出力納品リスト.xlsx") Then
                        gf_File_Copy(strBasePath & "出力納品リスト.xlsx", strBCPInstallPath & "出力納品リスト.xlsx", True)
                    End If
                    If IO.File.Exists(strBasePath & "請求書.xlsx") Then
                        gf_File_Copy(strBasePath & "請求書.xlsx", strBCPInstallPath & "請求書.xlsx", True)
                    End If
                End If
                If gf_Config_Get(ConfigKeys.Lorsara_LabelPrint) = "1" Then
                    If IO.File.Exists(strBasePath & "ラベル印刷.xlsx") Then
                        gf_File_Copy(strBasePath & "ラベル印刷.xlsx", strBCPInstallPath & "ラベル印刷.xlsx", True)
                    End If
                End If

                ' This copies the same label template as the block above, under a different flag,
                ' so either flag alone brings it in.
                If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
                    If IO.File.Exists(strBasePath & "ラベル印刷.xlsx") Then
                        gf_File_Copy(strBasePath & "ラベル印刷.xlsx", strBCPInstallPath & "ラベル印刷.xlsx", True)
                    End If
                End If
                If gf_Config_Get(ConfigKeys.Norrarix_OrderSheet) = "1" Then
                    If IO.File.Exists(strBasePath & "注文書.xlsx") Then
                        gf_File_Copy(strBasePath & "注文書.xlsx", strBCPInstallPath & "注文書.xlsx", True)
                    End If
                End If
                clsLog.info("納品書、受領書のコピー　終了")

                If IO.File.Exists(strBasePath & "boldinfo.csv") Then
                    gf_File_Copy(strBasePath & "boldinfo.csv", strBCPInstallPath & "boldinfo.csv", True)
                End If

            End If
        Else
            'BasePath設定なしの場合でも更新時に作成されるftfは不要なので削除
            If IO.File.Exists(strBCPInstallPath & "ftf\NameCard_TT_Edit.ftf") Then
                ' With no base path, the edited and output ftf variants under the install path's
                ' ftf folder are removed at each start.
                gf_File_Delete(strBCPInstallPath & "ftf\NameCard_TT_Edit.ftf")
            End If
            If IO.File.Exists(strBCPInstallPath & "ftf\NameCard_TT_Output.ftf") Then
                gf_File_Delete(strBCPInstallPath & "ftf\NameCard_TT_Output.ftf")
            End If
        End If

        '容量軽減のため起動時にpatternとimageフォルダ削除
        If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
            ' The pattern and image folders under work are removed only when PrintLocalCopy is
            ' "1".
            If IO.Directory.Exists(gf_FileFolder_Get("work\", False) & "pattern\") Then
                gf_Folder_Delete(gf_FileFolder_Get("work\", False) & "pattern\")
            End If
            If IO.Directory.Exists(gf_FileFolder_Get("work\", False) & "image\") Then
                gf_Folder_Delete(gf_FileFolder_Get("work\", False) & "image\")
            End If
        End If


        'PDFLib.log残っている場合は削除　
        If IO.File.Exists(strBCPInstallPath & "PDFLib.log") Then
            gf_File_Delete(strBCPInstallPath & "PDFLib.log")
        End If
        'pitch_u.log残っている場合は削除
        If IO.File.Exists(strBCPInstallPath & "pitch_u.log") Then
            gf_File_Delete(strBCPInstallPath & "pitch_u.log")
        End If

        'tumeinfo.log残っている場合は削除　
        If IO.File.Exists(strBCPInstallPath & "tumeinfo.log") Then
            gf_File_Delete(strBCPInstallPath & "tumeinfo.log")
        End If

        'aoki_u.log残っている場合は削除　
        If IO.File.Exists(strBCPInstallPath & "aoki_u.log") Then
            gf_File_Delete(strBCPInstallPath & "aoki_u.log")
        End If

        '配置
        'プリンタ出力情報ファイル 20250219 
        If Not System.IO.File.Exists(strBCPInstallPath & "PrintInfodat\PrintInfo.dat") Then
            ' The copy in PrintInfodat takes precedence. If it is missing, it is seeded from the
            ' root copy. If it exists, it overwrites the root copy, so edits to the root file last
            ' only until the next start.
            If IO.File.Exists(strBCPInstallPath & "PrintInfo.dat") Then
                gf_File_Copy(strBCPInstallPath & "PrintInfo.dat", strBCPInstallPath & "PrintInfodat\PrintInfo.dat", True)
            End If
        Else
            gf_File_Copy(strBCPInstallPath & "PrintInfodat\PrintInfo.dat", strBCPInstallPath & "PrintInfo.dat", True)
        End If

        ' This must run after the utf and work folders were recreated above, because their paths
        ' are handed to the DLL setup.
        ls_DllInit()

        'ログ保持期間を過ぎたログを削除
        gf_Log_ExpireLogDelete()

        '不具合対処
        'DB接続確認
        Try
            ' Creating the table object is used as a connection test: any exception means failure.
            ' The object itself is not used after this.
            Dim objDB As New clsDataTable("MSD", Nothing)
        Catch ex As Exception
            clsLog.info("DB接続失敗")
            mdMessage.ShowMessage("E", My.Resources.Msg_E_DBConnect_Fail, "")
            Exit Function
        End Try

        'config.xmlの整理・再構成
        BugFix()
        ' BugFix runs first and reads flags from the config as it was loaded. EditConfig then
        ' rewrites the file and reloads it for everything that follows.
        EditConfig()

        'いったんロック全解除
        gf_Lock_Release(0)

        'バージョンアップ直後の名刺マスターのパスを張り替え
        lf_PathSet_NameCard()

        'Fontpath.exe起動
        If System.IO.File.Exists("FontPath.exe") Then
            ' The relative name is resolved against the current working directory, not the
            ' application folder, so the exe is found only when the two match.
            clsLog.info("FontPath.exe起動")
            ProcessStart("FontPath.exe", "", False, False, True)
        End If

        'vCardフォーマット作成
        gf_vCard_FormatMake(0)      'htm用
        gf_vCard_FormatMake(1)      'text用

        ' Reached only after every earlier step passed without an Exit Function.
        bResult = True

        Return bResult

    End Function

    ''' <summary>
    ''' Builds a text block that lists the file name plus the server and local FileVersion values,
    ''' with %BR% as a line-break marker. The result is an empty string when both versions are
    ''' equal. For example, versions 1.2 and 1.3 give three lines that end in a double marker, so
    ''' several such blocks can be joined.
    ''' </summary>
    Private Function ServerLocalFileVersionCheck(sServerFilePath As String, sLocalFilePath As String) As String

        Dim verServer As FileVersionInfo = FileVersionInfo.GetVersionInfo(sServerFilePath)
        Dim verlocal As FileVersionInfo = FileVersionInfo.GetVersionInfo(sLocalFilePath)
        Dim sFname As String = System.IO.Path.GetFileName(sLocalFilePath)
        Dim sVer As String = ""

        ' The comparison is a plain string match, so any difference in text, including formatting,
        ' counts as a mismatch.
        If verlocal.FileVersion <> verServer.FileVersion Then
            sVer &= "ファイル名：" & sFname & "%BR%"
            sVer &= "サーバーバージョン:" & verServer.FileVersion & "%BR%"
            sVer &= "ローカルバージョン:" & verlocal.FileVersion & "%BR%%BR%"
        End If

        Return sVer

    End Function

    '新版リリース時に不具合対処で追加したコードについては下記へ追加

    Private Sub BugFix()

        ' One connection object is shared by every fix below.
        Dim sqlCon As New clsDBConnection

        '■processMode'barcode11'の場合、移行時にデータが入らない可能性があったため、既存DBに対してupdate文を流す
        '　又、上記作業の実施に伴い、表示名称の初期値が全てBC03になっているため、シーケンスの順番に従って表示名をセットする
        Dim obj As New clsDataTable("tblCSVExportDef", sqlCon)
        ' DBUpdate takes the SET clause first and the WHERE clause second; here both are limited
        ' to rows with lType 2.
        obj.DBUpdate("sDBColName='lSeisakuPatternID', sHeaderColName='lSeisakuPatternID'", "sDBColName='lPatternID' and lType=" & 2, False)      '20210126追加　20220203修正

        '納品書CSVは客先によって項目が異なる可能性が高いため、DB上の納品書CSV設定もconfig.xml同様、1件のみとする
        obj.DBUpdate("lDBColType=1", "sDBColName = 'lOrderStatus' and lType=" & 2, False)

        '面付データ
        Dim objMPF As New clsMentsukeList

        ' If MenPtrn.dat cannot be loaded, Exit Sub skips every later fix in this method, not just
        ' the re-save. On success, the file is loaded and saved again in place.
        If Not objMPF.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False)) Then Exit Sub
        objMPF.FileSave(gf_FileFolder_Get("MenPtrn.dat", False))

        'エラー行背景色ルールが3つある場合は4つに修正 20231219
        If gf_Config_Get(ConfigKeys.MasterList_ErrorRowCheckColumnFontRule) = "4" Then
            gf_BugFix_FontRule(sqlCon)
        End If

        '送付先一覧表向けに発送日付カラムを追加 20230508
        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            gf_BugFix_MUBP_AddLastPrintDate(sqlCon)
        End If

        '上下黒帯を追加 20230524
        If (gf_Config_Get(ConfigKeys.Fixed_viewRRK)) = "" Then
            ' The Fixed_* keys act as markers: each of these fixes runs whenever its key is still
            ' empty in the config.
            gf_BugFix_viewRRK(sqlCon)
        End If
        If (gf_Config_Get(ConfigKeys.Fixed_viewMentsuke)) = "" Then
            gf_BugFix_viewMentsuke(sqlCon)
        End If
        If (gf_Config_Get(ConfigKeys.Fixed_viewFONTRULE)) = "" Then
            gf_BugFix_viewFontRule(sqlCon)
        End If
        If (gf_Config_Get(ConfigKeys.Fixed_RirekiMeishiNo)) = "" Then
            gf_BugFix_RirekiMeishiNo(sqlCon)
        End If

        'PBSは設定追加 20240903
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            ' The PBS fix runs only when PBS is "1" and its own marker has not yet been set to
            ' "1".
            If gf_Config_Get(ConfigKeys.Fixed_UnicornOrderNo) <> "1" Then ' 20241010
                gf_BugFix_PBS(sqlCon)
            End If
        End If

        '郵便番号をオプション化する 20240620
        If bYubinBarCodeOption Then
            gf_BugFix_YubinBarCode(sqlCon)
        End If

        '郵便番号ビュー再更新 20240620
        If (gf_Config_Get(ConfigKeys.Fixed_YubinBarcodeView)) = "" Then
            gf_BugFix_YubinBarCode_ViewReCreate(sqlCon)
        End If

        'LEを追加 20240903 20250304
        If bLE_Option Then
            gf_BugFix_LE(sqlCon)
        End If

        '裏面回転とする 20240620
        If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
            gf_BugFix_UraLocate(sqlCon)
        End If

        'CSV出力の追加 20230906
        If (gf_Config_Get(ConfigKeys.Fixed_RRKCSV)) = "" Then
            gf_BugFix_RRKCSV(sqlCon, "Fixed_RRKCSV.sql")
        End If

        '納品CSV出力の変更 20241008
        If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
            If gf_Config_Get(ConfigKeys.Fixed_MYPLUS_Sort) = "" Then
                gf_BugFix_MYPlus_Sort(sqlCon)
            End If
        Else
            '共通
            Dim SortVal = gf_Config_Get(ConfigKeys.Fixed_Nohin_Sort)
            ' An empty marker calls the sort fix with True, and "1" calls it with False; any other
            ' value skips it. The whole branch is skipped when MYPlus label printing is on.
            If SortVal = "" Then
                gf_BugFix_Nohin_Sort(sqlCon, True)
            ElseIf SortVal = "1" Then
                gf_BugFix_Nohin_Sort(sqlCon, False)
            End If
        End If


        '送受信履歴データに追加情報を付与してConfig1ファイルから消す '20241119
        If gf_Config_Get(ConfigKeys.Fixed_RirekiHaiso) = "" Then
            gf_BugFix_RirekiHaiso(sqlCon)
        End If


    End Sub

    ''' <summary>
    ''' Adds config entries through three parallel lists: entry i is made of sMainKey(i), sKey(i)
    ''' and sKeyValue(i). Every entry must add to all three lists together, or the section, key and
    ''' value pairs shift out of line.
    ''' </summary>
    Private Sub EditConfig()

        '新版リリース時に下記configの書式変更コードを作成する

        '追加する設定項目
        Dim sMainKey As New List(Of String)
        Dim sKey As New List(Of String)
        Dim sKeyValue As New List(Of String)

        '【Preview】 - PDFtoJPG
        '■変換EXEの設定　name =PDFToJPG-> PDFToJPGのExeに変更 20221020
        sMainKey.Add("Preview")
        sKey.Add("PDFToJPG")
        sKeyValue.Add("")

        '【Preview】 - PDFtoJPGConvert
        '■変換EXEの設定
        'JPGファイル作成時に１ページ目からとする               20221021 add
        sMainKey.Add("Preview")
        sKey.Add("PDFToJPGConvertEXE")
        sKeyValue.Add("PDFToJPG.exe")

        '【Preview】 - PDFtoJPGConvertArgs
        '■変換EXEの引数設定
        'JPGファイル作成時に１ページ目からとする               20221021 add
        sMainKey.Add("Preview")
        sKey.Add("PDFToJPGConvertArgs")
        ' The doubled quotes give the value literal quotes around the %PDFFile% placeholder.
        sKeyValue.Add("""%PDFFile%"" 200 50")

        '【Preview】 - PDFtoJPGConvertWait
        '■JPGファイル作成時のチェックタイミング（１回目）
        'JPGファイル作成時にwaitせずにまずは100回処理を行う                20221021 add
        sMainKey.Add("Preview")
        sKey.Add("PDFToJPGConvertWait")
        sKeyValue.Add("100")

        '【Report】 - ColumnSumTitle BCPのエクセル納品書　枚数だけ書かれる件について
        '見出しのカラム設定                                 20221024追加
        sMainKey.Add("Report")
        sKey.Add("ColumnSumTitle")
        sKeyValue.Add("B,C,D,E,F")

        '【Report】 - ColumnSum
        '数値入力するカラム設定                             20221024追加
        sMainKey.Add("Report")
        sKey.Add("ColumnSum")
        sKeyValue.Add("G")

        '【Report】 - ColumnSumRight
        '数値入力するカラムでCellが右詰めのカラム            20221024追加
        sMainKey.Add("Report")
        sKey.Add("ColumnSumRight")
        sKeyValue.Add("H,I,J,K")

        '【Print】 - AcrobatReaderPrint
        'PDF印刷実施用ADOBEReaderレジストリ                20221214
        sMainKey.Add("Print")
        sKey.Add("AcrobatReaderPrint")
        sKeyValue.Add("")

        '【Print】 - AcrobatReaderRegistry
        'PDF印刷実施用ADOBEReaderレジストリ                20221214
        sMainKey.Add("Print")
        sKey.Add("AcrobatReaderRegistry")
        sKeyValue.Add("SOFTWARE\Adobe\Acrobat Reader\DC\AVGeneral")

        '【Print】 - AcrobatReaderRegistryDefaultSetNum
        'PDF印刷実施用ADOBEReaderレジストリ項目数          20221214
        sMainKey.Add("Print")
        sKey.Add("AcrobatReaderRegistryDefaultSetNum")
        sKeyValue.Add("1")

        '【Print】 - AcrobatReaderRegistryDefaultSetColumn1
        'PDF印刷実施用ADOBEReaderレジストリカラム名１     20221214
        sMainKey.Add("Print")
        sKey.Add("AcrobatReaderRegistryDefaultSetColumn1")
        sKeyValue.Add("iprintScaling")

        '【Print】 - AcrobatReaderRegistryDefaultSetValue1
        'PDF印刷実施用ADOBEReaderレジストリ値１           20221214
        sMainKey.Add("Print")
        sKey.Add("AcrobatReaderRegistryDefaultSetValue1")
        sKeyValue.Add("1")

        'Configファイルを書き込んで再読み込み
        clsXML.EditXML(AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sMainKey, sKey, sKeyValue, True, False)
        '変数クリア 20250821
        sMainKey.Clear()
        ' The lists are cleared after the write and before LoadConfig reloads the file, so
        ' gf_Config_Get calls made later see the new keys.
        sKey.Clear()
        sKeyValue.Clear()
        '再読み込み
        clsXML.LoadConfig()

    End Sub

    ''' <summary>
    ''' 7日より前のMacメールを削除
    ''' </summary>
    Public Sub gf_Mail_Delete()

        ' DateDiff with "d" counts calendar-day boundaries and the test is strictly greater than
        ' 7. A file created on the 1st is deleted from the 9th, when the count is 8, but kept on
        ' the 8th, when it is 7.
        Dim iDeleteDate As Long = 7

        Dim sFolder As New List(Of String)
        sFolder.Add("BCPMail\Mail\")
        sFolder.Add("BCPMail\MailImport\")
        sFolder.Add("BCPMail\Attach\")

        For ii As Integer = 0 To sFolder.Count - 1
            ' The folder names are relative and resolve against the current working directory; a
            ' missing folder is skipped.
            If Not System.IO.Directory.Exists(sFolder(ii)) Then
            Else
                Dim DI As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(sFolder(ii))
                Dim FIN() As System.IO.FileInfo
                ' Only files directly in each folder are checked; subfolders and their contents
                ' are left alone.
                FIN = DI.GetFiles("*.*", System.IO.SearchOption.TopDirectoryOnly)
                Dim FI As System.IO.FileInfo
                For Each FI In FIN
                    If DateDiff("d", FI.CreationTime, Now()) > iDeleteDate Then
                        FI.Delete()
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' ログ保持期間を過ぎたログを削除
    ''' </summary>
    Public Sub gf_Log_ExpireLogDelete()

        ' Val returns 0 for an empty or non-numeric setting, so an unset retention period disables
        ' log pruning through the check below.
        Dim iDeleteDate As Long = Val(gf_Config_Get(ConfigKeys.LogRetentionPeriod))

        If iDeleteDate <= 0 Then Exit Sub

        clsLog.info("ログ削除　ログ保持期間：" & iDeleteDate)

        If Not System.IO.Directory.Exists("log\") Then
        Else
            Dim DI As System.IO.DirectoryInfo = New System.IO.DirectoryInfo("log\")
            Dim FIN() As System.IO.FileInfo
            ' Only top-level *.log files in the relative log folder are considered, and they are
            ' aged by creation time as in gf_Mail_Delete.
            FIN = DI.GetFiles("*.log", System.IO.SearchOption.TopDirectoryOnly)
            Dim FI As System.IO.FileInfo
            For Each FI In FIN
                If DateDiff("d", FI.CreationTime, Now()) > Val(iDeleteDate) Then
                    clsLog.info("ログ削除　ファイル名：" & FI.FullName)
                    FI.Delete()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' コマンドライン引数チェック
    ''' </summary>
    Private Sub CommandProc()

        'コマンドライン引数を取得する
        Dim cmds As String() = Environment.GetCommandLineArgs()

        Dim lst引数 As New List(Of String)
        ' The first element is the program path itself, so a count of 1 means no arguments were
        ' given.
        If cmds.Count = 1 Then
            clsLog.info("コマンドライン引数なし")
            '保守期間中起動場合にメンテモードで起動
            If gf_Config_Get(ConfigKeys.Mente) = "1" Then
                ' In maintenance mode, a start without arguments shows only the maintenance menu
                ' and then ends the process.
                Dim f As New frmMenteMenu
                f.ShowInTaskbar = True      '起動元のProcess実行直後
                f.ShowDialog()
                f.Close()
                f.Dispose()
                End
            End If

        Else
            clsLog.info("コマンドライン引数あり")
            ' Arguments are checked in order, and the first recognised switch ends the process.
            ' Unrecognised arguments are only logged, and Main then continues with a normal start.
            For ii As Integer = 1 To cmds.Count - 1
                clsLog.info("コマンドライン引数 " & ii & "：" & cmds(ii))

                ' ToLower makes switch matching case-insensitive, for example /BACKUP matches
                ' /backup.
                Select Case cmds(ii).ToLower
                    Case "/restore"
                        Dim f As New frmRestore
                        f.ShowInTaskbar = True      '起動元のProcess実行直後
                        f.ShowDialog()
                        f.Close()
                        f.Dispose()
                        End

                    Case "/backup"
                        ' The backup path is read from the argument right after /backup.
                        If ii + 1 > cmds.Count - 1 Then End
                        ' The path is the argument right after /backup; when it is missing, the
                        ' line above ends the process without running a backup.
                        Dim strBackUpFilePath As String = cmds(ii + 1)
                        ' The backup name comes from the current minute, so two backups in the
                        ' same minute get the same name.
                        Dim strBackUpName As String = Format(Now, "yyyyMMdd_HHmm")     '例：20210320_1505

                        'バックアップを実行
                        gs_BackgroundBackup(strBackUpFilePath, strBackUpName)

                        End

                    Case "/license"
                        Dim f As New frmLicenseLogin
                        f.ShowInTaskbar = True      '起動元のProcess実行直後
                        f.ShowDialog()

                        ' If the login dialog does not set _bOK, the process ends before the
                        ' registration dialog opens.
                        If Not f._bOK Then End

                        f.Close()
                        f.Dispose()

                        Dim f2 As New frmLicenseRegist
                        f2.ShowInTaskbar = True      '起動元のProcess実行直後
                        f2.ShowDialog()
                        f2.Close()
                        f2.Dispose()
                        End

                    Case "/mente"
                        Dim f As New frmMenteMenu
                        f.ShowInTaskbar = True      '起動元のProcess実行直後
                        f.ShowDialog()
                        f.Close()
                        f.Dispose()

                        End

                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passes the systemdef, work and utf paths to the DLL in fixed argument positions. The same
    ''' order is used for both encoding variants, so the order must match what each function
    ''' expects.
    ''' </summary>
    Public Sub ls_DllInit()
        Dim strSysDefPath As String = gf_FileFolder_Get("systemdef\", False)
        Dim strUTFPath As String = gf_FileFolder_Get("utf\", False)
        Dim strWorkPath As String = gf_FileFolder_Get("work\", False)

        clsLog.info("DLL初期化　START")
        clsLog.info("SystemDef:" & strSysDefPath)
        clsLog.info("UTF:" & strUTFPath)
        clsLog.info("Work:" & strWorkPath)

        ' Only the exact value "Shift-JIS" selects the Shift-JIS variant; any other value,
        ' including empty, uses UTF-8.
        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            AokiSetFilePath_SJIS(strSysDefPath, strSysDefPath, strWorkPath, strSysDefPath, strUTFPath, strSysDefPath, strWorkPath, strSysDefPath)
        Else
            'デフォルトUTF-8
            AokiSetFilePath(strSysDefPath, strSysDefPath, strWorkPath, strSysDefPath, strUTFPath, strSysDefPath, strWorkPath, strSysDefPath)
        End If

        clsLog.info("DLL初期化　E N D")
    End Sub

    'バージョンアップ直後の名刺マスターのパスを張り替え
    Private Sub lf_PathSet_NameCard()

        ' A 1024-character buffer is filled by GetPrivateProfileString, which passes in its length
        ' as the maximum size.
        Dim szValue As String = New String(" "c, 1024)

        Dim sPath_NameCardIni As String = gf_FileFolder_Get("NameCard.ini", False)
        Dim strSysFiles As String = ""

        GetPrivateProfileString("SysFiles", "FontTableFile", "", szValue, szValue.Length, sPath_NameCardIni)
        ' The value read ends at the first null character, and the text before it is kept. A
        ' missing key gives the default "", so the result is empty.
        strSysFiles = szValue.Substring(0, szValue.IndexOf(vbNullChar))

        ' The font table path is rewritten to the current NameCard_TT.ftf location only when the
        ' ini already has a value for it; an absent key is left absent.
        If Not strSysFiles = "" Then

            Dim sPath_NCFTF As String = gf_FileFolder_Get("NameCard_TT.ftf", False)
            WritePrivateProfileString("SysFiles", "FontTableFile", sPath_NCFTF, sPath_NameCardIni)

        End If

    End Sub

End Module
