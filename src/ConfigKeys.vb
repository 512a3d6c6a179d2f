Public Class ConfigKeys
    ' =====================================
    ' 一般
    ' =====================================
    ''' <summary>
    ''' インストールパス
    ''' </summary>
    Public Shared ReadOnly BizCardInstallPath As String = "System.BizCardInstallPath"

    ''' <summary>
    ''' インストールパス
    ''' </summary>
    Public Shared ReadOnly BASE_PATH As String = "System.BasePath"
    ''' <summary>
    ''' ログ出力
    ''' </summary>
    Public Shared ReadOnly LOG_OUT As String = "System.LogOut"
    ''' <summary>
    ''' ログ保持期間
    ''' </summary>
    Public Shared ReadOnly LogRetentionPeriod As String = "System.LogRetentionPeriod"
    ''' <summary>
    ''' クライアントPC言語
    ''' </summary>
    Public Shared ReadOnly Language As String = "System.Language"
    ''' <summary>
    ''' 文字コード
    ''' </summary>
    Public Shared ReadOnly CharCode As String = "System.CharCode"
    ''' <summary>
    ''' テキストエディタ
    ''' </summary>
    Public Shared ReadOnly TextEditor As String = "System.TextEditor"

    ''' <summary>
    ''' 印刷履歴検索モード
    ''' </summary>
    Public Shared ReadOnly PrintHistorySearchMode As String = "System.PrintHistorySearchMode"

    ''' <summary>
    ''' データ変換
    ''' </summary>
    Public Shared ReadOnly DataConvert As String = "System.DataConvert"

    ''' <summary>
    ''' バックアップフォルダ
    ''' </summary>
    Public Shared ReadOnly Backup As String = "System.Backup"

    ''' <summary>
    ''' Web1.0に切り替え
    ''' </summary>
    Public Shared ReadOnly WebOld As String = "System.WebOld"

    ''' <summary>
    ''' ノンDTF
    ''' </summary>
    Public Shared ReadOnly NonDTF As String = "System.NonDTF"

    ''' <summary>
    ''' PBS
    ''' </summary>
    Public Shared ReadOnly PBS As String = "System.PBS"

    ''' <summary>
    ''' Sits in the "System." section beside PBS and has no doc comment; its key text is simply the
    ''' field name after "System.", which is the same pattern most keys in this first block follow.
    ''' </summary>
    Public Shared ReadOnly Mente As String = "System.Mente"

    ''' <summary>
    ''' FTFローカル使用
    ''' </summary>
    Public Shared ReadOnly FTFLocalUse = "System.FTFLocalUse"

    '' DB関連 ''
    Public Shared ReadOnly DSN As String = "Database.DSN"

    '' フォント関連 ''
    Public Shared ReadOnly Font_Folder As String = "Font.Folder"
    ''' <summary>
    ''' Font_Registry and the two cache keys below share the "Font." section with Font_Folder; the
    ''' underscore in these field names stands for the dot, so Font_Registry yields "Font.Registry".
    ''' </summary>
    Public Shared ReadOnly Font_Registry As String = "Font.Registry"
    ''' <summary>
    ''' The key text repeats the section word: the field is Font_CacheDelete but the value is
    ''' "Font.FontCacheDelete", so a search of settings for the text Font.CacheDelete will not match
    ''' this key, and renaming the field leaves the string unchanged.
    ''' </summary>
    Public Shared ReadOnly Font_CacheDelete As String = "Font.FontCacheDelete"
    ''' <summary>
    ''' Pairs with Font_CacheDelete in the same section and, like it, carries the extra "Font" after
    ''' the dot, giving "Font.FontCacheDeleteCommand" rather than a key that mirrors the field name.
    ''' </summary>
    Public Shared ReadOnly Font_CacheDeleteCommand As String = "Font.FontCacheDeleteCommand"

    ' =====================================
    ' マスタリスト
    ' =====================================
    ' マスタリスト / エラー行色替え
    Public Shared ReadOnly MasterList_ErrorRowBackColorChange As String = "MasterList.ErrorRowBackColorChange"

    ' =====================================
    ' マスタリスト / エラー行色替え
    '
    ' Ver.5.1.0.48 2025.07.28 Add Start
    ' =====================================
    Public Shared ReadOnly MasterList_ErrorRowCheckColumnPattern As String = "MasterList.ErrorRowCheckColumnPattern"
    ''' <summary>
    ''' These three keys and ErrorRowCheckColumnPattern above extend the "MasterList." section next
    ''' to ErrorRowBackColorChange; all four share the "ErrorRowCheckColumn" stem and differ only in
    ''' the word after it, and since the compiler never checks string content, a typo in that last
    ''' word gives a different key instead of a build error.
    ''' </summary>
    Public Shared ReadOnly MasterList_ErrorRowCheckColumnFontRule As String = "MasterList.ErrorRowCheckColumnFontRule"
    ''' <summary>
    ''' Its text is a leading part of the FontRule key above, so the two keys differ only by the
    ''' trailing "Rule"; anything that tells them apart has to compare the whole string, since a
    ''' prefix test would match both.
    ''' </summary>
    Public Shared ReadOnly MasterList_ErrorRowCheckColumnFont As String = "MasterList.ErrorRowCheckColumnFont"
    ''' <summary>
    ''' Last of the ErrorRowCheckColumn group in the "MasterList." section; the word after the stem
    ''' is kept exactly as in the field name, so field and key stay in step here.
    ''' </summary>
    Public Shared ReadOnly MasterList_ErrorRowCheckColumnMentsuke As String = "MasterList.ErrorRowCheckColumnMentsuke"
    ' Ver.5.1.0.48 2025.07.28 Add End

    '' =====================================
    '' その他 / イージーモード
    '' =====================================
    Public Shared ReadOnly EasyMode As String = "EasyMode.Mode"
    ''' <summary>
    ''' Shares the "EasyMode." section with the EasyMode field, whose key is "EasyMode.Mode" even
    ''' though that field carries no "Mode" in its name; this one follows the usual pattern where
    ''' the part after the underscore becomes the key name.
    ''' </summary>
    Public Shared ReadOnly EasyMode_CSVOneClickImport As String = "EasyMode.CSVOneClickImport"

    ' =====================================
    ' 原稿リスト
    ' =====================================
    ' 原稿リスト / 取得件数
    Public Shared ReadOnly GenkoListMax As String = "GenkoList.ListMax"
    ''' <summary>
    ''' 原稿検索 / 外字の存在する禁則外字を検索
    ''' </summary>
    Public Shared ReadOnly SearchGaijiExist As String = "GenkoList.SearchGaijiExist"
    ''' <summary>
    ''' 原稿検索 / システム設定 / 取得件数超過時
    ''' </summary>
    Public Shared ReadOnly ListMaxSearchMode As String = "GenkoList.ListMaxSearchMode"
    ' 原稿リスト / 取得その他条件
    Public Shared ReadOnly GenkoListWhere As String = "GenkoList.ListWhere"
    ' 原稿リスト / 配送区分特殊場合一覧WHERE句
    Public Shared ReadOnly GenkoList_HaisoType_Type0 As String = "GenkoList.HaisoType_Type0"
    ''' <summary>
    ''' Type1 and Type2 continue the numbered series begun by GenkoList_HaisoType_Type0; each number
    ''' is spelled out in its own field and string, so a further number needs another field added in
    ''' the same style.
    ''' </summary>
    Public Shared ReadOnly GenkoList_HaisoType_Type1 As String = "GenkoList.HaisoType_Type1"
    ''' <summary>
    ''' Third of the numbered HaisoType keys; the section is still "GenkoList." and the key name
    ''' keeps its own underscore, HaisoType_Type2, so the first underscore in the field name is the
    ''' only one that stands for the dot.
    ''' </summary>
    Public Shared ReadOnly GenkoList_HaisoType_Type2 As String = "GenkoList.HaisoType_Type2"

    '' =====================================
    '' プリンタ / リミット専用プリンタ
    '' =====================================
    Public Shared ReadOnly LimitPrinterFunction As String = "LimitPrinter.Function"
    ''' <summary>
    ''' Both LimitPrinter fields put the section word at the front of the field name with no
    ''' underscore: LimitPrinterFunction gives "LimitPrinter.Function" and this field gives
    ''' "LimitPrinter.DriverName".
    ''' </summary>
    Public Shared ReadOnly LimitPrinterDriverName As String = "LimitPrinter.DriverName"


    ' =====================================
    ' Config設定
    ' =====================================
    ''' <summary>
    ''' 原稿リストのカラムの最大数
    ''' </summary>
    Public Shared ReadOnly ColumnMaxGenkoList As String = "Config.ColumnMaxGenkoList"
    ''' <summary>
    ''' Easy-mode counterpart of ColumnMaxGenkoList in the "Config." section; the two key texts
    ''' differ only by the trailing "Easy", so they are separate keys that can hold different
    ''' values.
    ''' </summary>
    Public Shared ReadOnly ColumnMaxGenkoListEasy As String = "Config.ColumnMaxGenkoListEasy"
    ''' <summary>
    ''' 印刷リストのカラムの最大数
    ''' </summary>
    Public Shared ReadOnly ColumnMaxPrintList As String = "Config.ColumnMaxPrintList"
    ''' <summary>
    ''' 配送区分を使用するかフラグ
    ''' </summary>
    Public Shared ReadOnly EnableHaisoType As String = "Config.EnableHaisoType"

    ' =====================================
    ' プレビュー
    ' =====================================
    Public Shared ReadOnly PreviewZoom As String = "Preview.Zoom"
    ''' <summary>
    ''' PreviewParam and the keys down to PreviewPDFToJPGConvertWait all live in the "Preview."
    ''' section; each field name is the section word and the key name run together, so PreviewParam
    ''' gives "Preview.Param".
    ''' </summary>
    Public Shared ReadOnly PreviewParam As String = "Preview.Param"
    ''' <summary>
    ''' Key text is "Preview.AcrobatPreview", which repeats "Preview" after the dot, while the field
    ''' name carries the word only once at the front.
    ''' </summary>
    Public Shared ReadOnly PreviewAcrobatPreview As String = "Preview.AcrobatPreview"
    ''' <summary>
    ''' Heads a group of four "Preview." keys that share the "PDFToJPG" stem; the three that follow
    ''' add ConvertEXE, ConvertArgs and ConvertWait to it, and the stem alone links them, since this
    ''' class groups nothing.
    ''' </summary>
    Public Shared ReadOnly PreviewPDFToJPG As String = "Preview.PDFToJPG"
    ''' <summary>
    ''' Same section and stem as PreviewPDFToJPG; the field name keeps "EXE" in capitals, matching
    ''' the key text letter for letter.
    ''' </summary>
    Public Shared ReadOnly PreviewPDFToJPGConvertEXE As String = "Preview.PDFToJPGConvertEXE"
    ''' <summary>
    ''' Args key of the PDFToJPG group; its text differs from the EXE key only in the part after
    ''' "Convert", so the two must not be swapped when copied.
    ''' </summary>
    Public Shared ReadOnly PreviewPDFToJPGConvertArgs As String = "Preview.PDFToJPGConvertArgs"
    ''' <summary>
    ''' Ends the PDFToJPG group; because the four keys are linked only by their shared text,
    ''' renaming the stem means editing each of the four strings by hand.
    ''' </summary>
    Public Shared ReadOnly PreviewPDFToJPGConvertWait As String = "Preview.PDFToJPGConvertWait"
    ''' <summary>
    ''' プレビューズーム設定
    ''' 0:ウィンドウに合わせる
    ''' 1:任意の設定（Preview.Zoomに設定されている倍率）
    ''' </summary>
    Public Shared ReadOnly PreviewZoomMode As String = "Preview.ZoomMode"
    ''' <summary>
    ''' Added in the same "Preview." section as PreviewZoomMode; the key text is "Preview.WebView2",
    ''' digit included, and the field name mirrors it with the section word in front.
    ''' </summary>
    Public Shared ReadOnly PreviewWebView2 As String = "Preview.WebView2"

    ' =====================================
    ' 印刷
    ' =====================================
    ''' <summary>
    ''' ジョブ名の長さ
    ''' </summary>
    Public Shared ReadOnly JobNameLength As String = "Print.JobNameLength"
    ''' <summary>
    ''' PDF自動印刷
    ''' 0=しない
    ''' 1=する
    ''' </summary>
    Public Shared ReadOnly PDFAutoPrint As String = "Print.PDFAutoPrint"

    ''' <summary>
    ''' In the "Print." section with no doc comment; its name is close to NotMakePageNumPDF further
    ''' down, NotOutputPrintNumPDF against NotMakePageNumPDF, and the two are separate keys, so
    ''' choose by the full text.
    ''' </summary>
    Public Shared ReadOnly NotOutputPrintNumPDF As String = "Print.NotOutputPrintNumPDF"

    ''' <summary>
    ''' 明細印刷の設定
    ''' </summary>
    Public Shared ReadOnly MeisaiPrint As String = "Print.MeisaiPrint"

    ''' <summary>
    ''' 請求印刷の設定
    ''' </summary>
    Public Shared ReadOnly SeikyuPrint As String = "Print.SeikyuPrint"

    ''' <summary>
    ''' 名刺台帳印刷の設定
    ''' </summary>
    Public Shared ReadOnly DaichoPrint As String = "Print.DaichoPrint"

    ''' <summary>
    ''' Several keys in this run keep underscores after the dot, e.g.
    ''' "Print.PDFPrintTitle_ForeGround" and "Print.PrintFail_RetryCount", so only the dot marks
    ''' where the section ends and an underscore in these field names says nothing about it.
    ''' </summary>
    Public Shared ReadOnly PDFPrintTitle_ForeGround As String = "Print.PDFPrintTitle_ForeGround"
    ''' <summary>
    ''' Key text is "Print.PDFBackGroundProcessName"; BackGround is written with a capital G, the
    ''' same casing ForeGround uses in the key above.
    ''' </summary>
    Public Shared ReadOnly PDFBackGroundProcessName As String = "Print.PDFBackGroundProcessName"
    ''' <summary>
    ''' Key "Print.PC_ID_For_CODE128" keeps three underscores and upper-case letters after the dot,
    ''' and the field name matches that part exactly.
    ''' </summary>
    Public Shared ReadOnly PC_ID_For_CODE128 As String = "Print.PC_ID_For_CODE128"
    ''' <summary>
    ''' RetryCount and SleepTime form a pair sharing the "PrintFail_" stem inside the "Print."
    ''' section; they differ only in the word after the underscore.
    ''' </summary>
    Public Shared ReadOnly PrintFail_RetryCount As String = "Print.PrintFail_RetryCount"
    ''' <summary>
    ''' Partner of PrintFail_RetryCount; both key texts keep the "PrintFail_" underscore after the
    ''' dot.
    ''' </summary>
    Public Shared ReadOnly PrintFail_SleepTime As String = "Print.PrintFail_SleepTime"
    ''' <summary>
    ''' The field is PrintLocalCopy but the key is "Print.LocalCopy": the field's leading "Print" is
    ''' the section and is not repeated after the dot, unlike keys such as "Print.PDFAutoPrint".
    ''' </summary>
    Public Shared ReadOnly PrintLocalCopy As String = "Print.LocalCopy"
    ''' <summary>
    ''' 印刷ページ番号非表示フラグ
    ''' </summary>
    Public Shared ReadOnly NotMakePageNumPDF As String = "Print.NotMakePageNumPDF"
    ''' <summary>
    ''' Key "Print.SouhuNohinPrint" sits among the print flags; the report settings with the same
    ''' SouhuNohin stem live in the "Report." section further down under separate keys.
    ''' </summary>
    Public Shared ReadOnly SouhuNohinPrint As String = "Print.SouhuNohinPrint"
    ''' <summary>
    ''' Starts a group of five "Print." keys sharing the "AcrobatReader" stem; the Registry key and
    ''' the three DefaultSet keys below build on it.
    ''' </summary>
    Public Shared ReadOnly AcrobatReaderPrint As String = "Print.AcrobatReaderPrint"
    ''' <summary>
    ''' Registry key of the AcrobatReader group; its text is a leading part of the three DefaultSet
    ''' keys that follow, so only a whole-string comparison separates them.
    ''' </summary>
    Public Shared ReadOnly AcrobatReaderRegistry As String = "Print.AcrobatReaderRegistry"
    ''' <summary>
    ''' DefaultSetNum, DefaultSetColumn and DefaultSetValue are three distinct keys on the stem
    ''' "Print.AcrobatReaderRegistryDefaultSet"; each field name is the key name after the dot.
    ''' </summary>
    Public Shared ReadOnly AcrobatReaderRegistryDefaultSetNum As String = "Print.AcrobatReaderRegistryDefaultSetNum"
    ''' <summary>
    ''' Column member of the DefaultSet trio; it differs from its neighbours only in the last word.
    ''' </summary>
    Public Shared ReadOnly AcrobatReaderRegistryDefaultSetColumn As String = "Print.AcrobatReaderRegistryDefaultSetColumn"
    ''' <summary>
    ''' Value member of the DefaultSet trio, ending the AcrobatReader group in this section.
    ''' </summary>
    Public Shared ReadOnly AcrobatReaderRegistryDefaultSetValue As String = "Print.AcrobatReaderRegistryDefaultSetValue"

    ' Ver.5.0.0.21 Add 2022/06/01 Start
    ''' <summary>
    ''' 印刷面指定モード
    ''' </summary>
    Public Shared ReadOnly PrintSideMode As String = "Print.PrintSideMode"
    ''' <summary>
    ''' Follows PrintSideMode in the "Print." section; the field name SetAutoPrinter is also the key
    ''' name after the dot.
    ''' </summary>
    Public Shared ReadOnly SetAutoPrinter As String = "Print.SetAutoPrinter"
    ' Ver.5.0.0.21 Add 2022/06/01 End

    ' Ver.5.1.0.51 Add 2025/09/01 Start
    Public Shared ReadOnly WithNoAcrobatPrintDialog As String = "Print.WithNoAcrobatPrintDialog"
    ' Ver.5.1.0.51 Add 2025/09/01 End


    ' Ver.5.0.0.412 2023.11.16 Add Start
    Public Shared ReadOnly CheckImageNotExist As String = "Print.CheckImageNotExist"
    ' Ver.5.0.0.412 2023.11.16 Add End

    ' Ver.5.0.0.42 2022.08.17 Add Start
    Public Shared ReadOnly UraPrintRotate As String = "Print.UraPrintRotate"
    ' Ver.5.0.0.41 2022.08.17 Add End

    ' Ver.5.1.0.47 2025.07.08 Add Start
    Public Shared ReadOnly UraPrintRotateMentsukeFree As String = "Print.UraPrintRotateMentsukeFree"
    ' Ver.5.1.0.47 2025.07.08 Add End

    ' Ver.5.0.0.51 2022.11.22 Add Start
    ''' <summary>
    ''' 出力物にジョブ名を追加
    ''' </summary>
    Public Shared ReadOnly AddJobNo As String = "Print.AddJobNo"
    ' Ver.5.0.0.51 2022.11.22 Add End

    ' Ver.4.2.3 Add Start
    Public Shared ReadOnly Print_StrColorChange As String = "Print.StrColorChange"
    ''' <summary>
    ''' TargetColor and ConversionColor extend "Print.StrColorChange"; these field names start with
    ''' "Print_" where the key text has "Print.", so their first underscore stands for the dot and
    ''' the second one is part of the key name.
    ''' </summary>
    Public Shared ReadOnly Print_StrColorChange_TargetColor As String = "Print.StrColorChange_TargetColor"
    ''' <summary>
    ''' Conversion partner of the TargetColor key; its text is
    ''' "Print.StrColorChange_ConversionColor" with the inner underscore kept.
    ''' </summary>
    Public Shared ReadOnly Print_StrColorChange_ConversionColor As String = "Print.StrColorChange_ConversionColor"
    ' Ver.4.2.3 Add End

    Public Shared ReadOnly Print_BenrinetPrint As String = "Print.BenrinetPrint"

    ''' <summary>
    ''' Second Benrinet key in the "Print." section, next to Print_BenrinetPrint; the report
    ''' settings that use the Benrinet stem are in the "Report." section instead.
    ''' </summary>
    Public Shared ReadOnly Print_BenrinetPrintTitle As String = "Print.BenrinetPrintTitle"

    ' =====================================
    ' 面付け
    ' =====================================
    Public Shared ReadOnly SensorMarkCount As String = "Mentsuke.SensorMarkCount"
    ''' <summary>
    ''' Shares "Mentsuke." with SensorMarkCount above; these field names have no section prefix, so
    ''' SensorMark gives "Mentsuke.SensorMark" although the field name never mentions that section.
    ''' </summary>
    Public Shared ReadOnly SensorMark As String = "Mentsuke.SensorMark"
    ' センサーマーク画像追加機能
    ' Ver.5.0.4.27 2024.11.11 Add Start
    Public Shared ReadOnly SensorMarkImage As String = "Mentsuke.SensorMarkImage"
    ''' <summary>
    ''' Margin width and height and the X and Y dpi are four more "Mentsuke." keys on the
    ''' SensorMarkImage stem; as with SensorMark, the field names leave out the section.
    ''' </summary>
    Public Shared ReadOnly SensorMarkImageMarginWidth As String = "Mentsuke.SensorMarkImageMarginWidth"
    ''' <summary>
    ''' Height partner of the margin width key, same section and stem.
    ''' </summary>
    Public Shared ReadOnly SensorMarkImageMarginHeight As String = "Mentsuke.SensorMarkImageMarginHeight"
    ''' <summary>
    ''' Xdpi and Ydpi keep a lower-case "dpi" in both field name and key text.
    ''' </summary>
    Public Shared ReadOnly SensorMarkImageXdpi As String = "Mentsuke.SensorMarkImageXdpi"
    ''' <summary>
    ''' Ydpi partner of the Xdpi key, closing the SensorMarkImage group.
    ''' </summary>
    Public Shared ReadOnly SensorMarkImageYdpi As String = "Mentsuke.SensorMarkImageYdpi"
    ' Ver.5.0.4.27 2024.11.11 Add End

    ' Ver.4.2.3 Add Start
    Public Shared ReadOnly CenterLineToTheEnd As String = "Mentsuke.CenterLineToTheEnd"
    ' Ver.4.2.3 Add End

    ' =====================================
    ' DB登録・データ登録設定
    ' =====================================
    ' 最終印刷日のクリア
    Public Shared ReadOnly LastPrintDateClear As String = "DataSave.LastPrintDateClear"

    ' =====================================
    ' CSVインポート設定
    ' =====================================
    ' 半角カナ変換処理
    Public Shared ReadOnly HankakuKana As String = "CSVImport.HankakuKana"
    ' 全角カナ変換処理
    Public Shared ReadOnly ZenkakuKana As String = "CSVImport.ZenkakuKana"
    ' TRIM処理
    Public Shared ReadOnly CSVImportTrim As String = "CSVImport.Trim"

    ' =====================================
    ' CSV出力設定
    ' =====================================
    ' 1行1データすり
    Public Shared ReadOnly CSVWeb1Row As String = "CSV.Web1Row"

    ' =====================================
    ' レポート（送り状件数表）
    ' =====================================
    Public Shared ReadOnly Report_OutputFolder As String = "Report.OutputFolder"
    ''' <summary>
    ''' Report_BaseSheetName and the keys that follow use the "Report." section; the underscore in
    ''' the field name stands for the dot, so this field gives "Report.BaseSheetName".
    ''' </summary>
    Public Shared ReadOnly Report_BaseSheetName As String = "Report.BaseSheetName"
    ''' <summary>
    ''' PDFExport also appears in OrderSheet, Report_Meisai, ReportSeikyu, ReportMeishiDaicho,
    ''' Label, LabelGalnofen and the three ReportLordara sections; only the section prefix tells
    ''' each report's copy apart.
    ''' </summary>
    Public Shared ReadOnly Report_PDFExport As String = "Report.PDFExport"
    ''' <summary>
    ''' AfterExportPDFOpen for the base "Report." block; OrderSheet, Report_Meisai, ReportSeikyu,
    ''' ReportMeishiDaicho and the ReportLordara sections have their own copy, while Label has none.
    ''' </summary>
    Public Shared ReadOnly Report_AfterExportPDFOpen As String = "Report.AfterExportPDFOpen"

    ''' <summary>
    ''' Date, Title, Tanto and the seven numbered Info keys are the base "Report." header keys;
    ''' SouhuNohin has its own Date, Title and Tanto under the same section with its stem added.
    ''' </summary>
    Public Shared ReadOnly Report_Date As String = "Report.Date"
    Public Shared ReadOnly Report_Title As String = "Report.Title"
    Public Shared ReadOnly Report_Tanto As String = "Report.Tanto"
    Public Shared ReadOnly Report_Info1 As String = "Report.Info1"
    ''' <summary>
    ''' Info keys run from 1 to 7 with no Info0; each number has its own field and string, so
    ''' another Info key would need a new field here.
    ''' </summary>
    Public Shared ReadOnly Report_Info2 As String = "Report.Info2"
    Public Shared ReadOnly Report_Info3 As String = "Report.Info3"
    Public Shared ReadOnly Report_Info4 As String = "Report.Info4"
    Public Shared ReadOnly Report_Info5 As String = "Report.Info5"
    Public Shared ReadOnly Report_Info6 As String = "Report.Info6"
    ''' <summary>
    ''' Info7 is the highest numbered Info key in this class.
    ''' </summary>
    Public Shared ReadOnly Report_Info7 As String = "Report.Info7"

    ''' <summary>
    ''' This is the base "Report." copy of RePageColumn; Report_Meisai, ReportSeikyu,
    ''' ReportMeishiDaicho and each ReportLordara section have their own, and Benrinet uses
    ''' "Report.BenrinetRePageColumn" inside this same section.
    ''' </summary>
    Public Shared ReadOnly Report_RePageColumn As String = "Report.RePageColumn"

    ' ページ毎に再ソートする項目
    ' Ver.5.0.0.62
    Public Shared ReadOnly Report_RePageColumnAddSort As String = "Report.RePageColumnAddSort"

    ''' <summary>
    ''' Base print area of the "Report." section; layouts that share this section add a stem, giving
    ''' SouhuNohinPrintArea, MubpJuryoPrintArea, MubpJuryoPrintAreaFrom2page and BenrinetPrintArea.
    ''' </summary>
    Public Shared ReadOnly Report_PrintArea As String = "Report.PrintArea"
    ''' <summary>
    ''' Placed beside the base print area, but its key uses the SouhuNohin stem like the other
    ''' SouhuNohin keys further down in the same section.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinPrintArea As String = "Report.SouhuNohinPrintArea"

    ''' <summary>
    ''' 出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly Report_RowStart As String = "Report.RowStart"

    ''' <summary>
    ''' 出力する最後の行数
    ''' </summary>
    Public Shared ReadOnly Report_RowEnd As String = "Report.RowEnd"

    ''' <summary>
    ''' 縦断計の表示項目TITLE
    ''' </summary>
    Public Shared ReadOnly Report_ColumnSumTitle As String = "Report.ColumnSumTitle"

    ''' <summary>
    ''' 縦断計の表示項目内容
    ''' </summary>
    Public Shared ReadOnly Report_ColumnSum As String = "Report.ColumnSum"

    ''' <summary>
    ''' 縦断計の表示項目の合計を右側に追加
    ''' </summary>
    Public Shared ReadOnly Report_ColumnSumRight As String = "Report.ColumnSumRight"

    ''' <summary>
    ''' 出力するカラムの最大数（項目名）
    ''' </summary>
    Public Shared ReadOnly Report_ColumnMax As String = "Report.ColumnMax"

    ''' <summary>
    ''' 出力するカラムの最大数（DB名）
    ''' </summary>
    Public Shared ReadOnly Report_ColumnDBName As String = "Report.ColumnDBName"

    ''' <summary>
    ''' 出力するカラム覧
    ''' </summary>
    Public Shared ReadOnly Report_Column As String = "Report.Column"

    ''' <summary>
    ''' 納品重量列のページ数表示
    ''' </summary>
    Public Shared ReadOnly Report_NohinJuryoColumnPageCount As String = "Report.NohinJuryoColumnPageCount"

    ' ページ再指定指定時、強制的に色替えしてソートをしなしてを可にする
    Public Shared ReadOnly Report_NotReSort As String = "Report.NotReSort"

    ''' <summary>
    ''' Last key of the base "Report." group before OrderSheet; the SouhuNohin, MubpJuryo and
    ''' Benrinet groups further down reuse the "Report." section, so the banner comments between
    ''' blocks do not mark a new section.
    ''' </summary>
    Public Shared ReadOnly Report_SetNohinDateToday As String = "Report.SetNohinDateToday"
    ' =====================================
    ' レポート（発注伝票）
    ' =====================================
    Public Shared ReadOnly OrderSheet_OutputFolder As String = "OrderSheet.OutputFolder"
    ''' <summary>
    ''' OrderSheet keys reuse suffixes from the base Report block, namely BaseSheetName, PDFExport,
    ''' AfterExportPDFOpen, PrintArea, ColumnMax, ColumnDBName and Column, under their own
    ''' "OrderSheet." section, with no RowStart, RowEnd or Date key.
    ''' </summary>
    Public Shared ReadOnly OrderSheet_BaseSheetName As String = "OrderSheet.BaseSheetName"
    Public Shared ReadOnly OrderSheet_PDFExport As String = "OrderSheet.PDFExport"
    Public Shared ReadOnly OrderSheet_AfterExportPDFOpen As String = "OrderSheet.AfterExportPDFOpen"
    Public Shared ReadOnly OrderSheet_PrintArea As String = "OrderSheet.PrintArea"
    ''' <summary>
    ''' The ColumnMax, ColumnDBName and Column trio also appears in Report, Report_Meisai,
    ''' ReportSeikyu, ReportMeishiDaicho, Label, LabelGalnofen and the three ReportLordara sections,
    ''' and Benrinet has it inside "Report."; OrderSheet's copy differs only by section.
    ''' </summary>
    Public Shared ReadOnly OrderSheet_ColumnMax As String = "OrderSheet.ColumnMax"
    Public Shared ReadOnly OrderSheet_ColumnDBName As String = "OrderSheet.ColumnDBName"
    Public Shared ReadOnly OrderSheet_Column As String = "OrderSheet.Column"

    ' =====================================
    ' レポート（送り状原稿票）
    ' =====================================
    ''' <summary>
    ''' 縦断計の表示項目TITLE
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumnSumTitle As String = "Report.SouhuNohinColumnSumTitle"

    ''' <summary>
    ''' 縦断計の表示項目内容
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumnSum As String = "Report.SouhuNohinColumnSum"

    ''' <summary>
    ''' 縦断計の表示項目の合計を右側に追加
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumnSumRight As String = "Report.SouhuNohinColumnSumRight"

    ''' <summary>
    ''' バーコード出力位置（原寸を0とした、オフセット値）（mm）
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinPrintCenter As String = "Report.SouhuNohinPrintCenter"

    ''' <summary>
    ''' バーコードの高さ（mm）
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinBarcodeHeight As String = "Report.SouhuNohinBarcodeHeight"

    ''' <summary>
    ''' バーコードの幅（mm）
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinBarcodeWidth As String = "Report.SouhuNohinBarcodeWidth"

    ''' <summary>
    ''' バーコードの内容
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinBarcodeString As String = "Report.SouhuNohinBarcodeString"

    ''' <summary>
    ''' バーコード出力位置X座標（mm）
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinBarcodeXCoord As String = "Report.SouhuNohinBarcodeXCoord"

    ''' <summary>
    ''' バーコードY座標（mm）
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinBarcodeYCoord As String = "Report.SouhuNohinBarcodeYCoord"


    ''' <summary>
    ''' Date, Title and Tanto for SouhuNohin mirror Report_Date, Report_Title and Report_Tanto and
    ''' are told apart only by the SouhuNohin stem inside the shared "Report." section.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinDate As String = "Report.SouhuNohinDate"
    Public Shared ReadOnly Report_SouhuNohinTitle As String = "Report.SouhuNohinTitle"
    ''' <summary>
    ''' Tanto member of the SouhuNohin header trio, in the "Report." section.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinTanto As String = "Report.SouhuNohinTanto"
    ''' <summary>
    ''' 送状リスト出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinRowStart As String = "Report.SouhuNohinRowStart"
    ''' <summary>
    ''' RowEnd partner of Report_SouhuNohinRowStart; SouhuNohin has a single start and end pair,
    ''' while the MubpJuryo group below has separate pairs for the first page and the later pages.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinRowEnd As String = "Report.SouhuNohinRowEnd"
    ''' <summary>
    ''' Column key for SouhuNohin; this group has no ColumnMax or ColumnDBName key of its own,
    ''' unlike the base Report block and Benrinet.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumn As String = "Report.SouhuNohinColumn"

    ''' <summary>
    ''' タイトル文字
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinTitleName As String = "Report.SouhuNohinTitleName"
    ''' <summary>
    ''' Cell key paired with Report_SouhuNohinTitleName; MubpJuryo has the same pair as
    ''' MubpJuryoTitleName and MubpJuryoTitleNameCell.
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinTitleNameCell As String = "Report.SouhuNohinTitleNameCell"

    ''' <summary>
    ''' ページ合計表示 1ページのみの場合
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumnPageCount1Page As String = "Report.SouhuNohinColumnPageCount1Page"

    ''' <summary>
    ''' ページ合計表示 2ページ以降の場合
    ''' </summary>
    Public Shared ReadOnly Report_SouhuNohinColumnPageCount2PageOnward As String = "Report.SouhuNohinColumnPageCount2PageOnward"

    ' =====================================
    ' レポート（独自帳票：送り状用紙 名刺用紙無し）
    ' =====================================
    ''' <summary>
    ''' 縦断計の表示項目TITLE
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumnSumTitle As String = "Report.MubpJuryoColumnSumTitle"

    ''' <summary>
    ''' 縦断計の表示項目内容
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumnSum As String = "Report.MubpJuryoColumnSum"

    ''' <summary>
    ''' 縦断計の表示項目の合計を右側に追加
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumnSumRight As String = "Report.MubpJuryoColumnSumRight"

    ''' <summary>
    ''' ページ合計表示 1ページのみの場合
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumnPageCount1Page As String = "Report.MubpJuryoColumnPageCount1Page"

    ''' <summary>
    ''' ページ合計表示 2ページ以降の場合
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumnPageCount2PageOnward As String = "Report.MubpJuryoColumnPageCount2PageOnward"

    ''' <summary>
    ''' Column key for MubpJuryo; this group has no ColumnMax, ColumnDBName, Date, Title or Tanto
    ''' keys, only column sums, page counts, row ranges, title keys, print areas and this Column
    ''' key.
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoColumn As String = "Report.MubpJuryoColumn"

    ''' <summary>
    ''' 1ページ目のみの場合の出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoRowStart1page As String = "Report.MubpJuryoRowStart1page"

    ''' <summary>
    ''' 1ページ目のみの場合最後の行数
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoRowEnd1page As String = "Report.MubpJuryoRowEnd1page"

    ''' <summary>
    ''' 2ページ目以降の場合の出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoRowStartFrom2pageOnward As String = "Report.MubpJuryoRowStartFrom2pageOnward"

    ''' <summary>
    ''' 2ページ目以降の場合の出力する最後行数
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoRowEndFrom2pageOnward As String = "Report.MubpJuryoRowEndFrom2pageOnward"

    ''' <summary>
    ''' タイトル文字
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoTitleName As String = "Report.MubpJuryoTitleName"
    ''' <summary>
    ''' Cell partner of Report_MubpJuryoTitleName. Case differs inside this group: the row keys
    ''' write "1page" and "From2pageOnward" with a lower-case p, while the page-count keys write
    ''' "1Page" and "2PageOnward", so copy each key text as written.
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoTitleNameCell As String = "Report.MubpJuryoTitleNameCell"

    ''' <summary>
    ''' 印刷可能範囲 1ページ目のみの場合
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoPrintArea As String = "Report.MubpJuryoPrintArea"

    ''' <summary>
    ''' 印刷可能範囲 2ページ目以降の場合
    ''' </summary>
    Public Shared ReadOnly Report_MubpJuryoPrintAreaFrom2page As String = "Report.MubpJuryoPrintAreaFrom2page"


    ''' <summary>
    ''' Benrinet keys also sit in the "Report." section, with "Benrinet" after the dot; this key is
    ''' Benrinet's counterpart to Report.PrintArea.
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetPrintArea As String = "Report.BenrinetPrintArea"
    ''' <summary>
    ''' 縦断計の表示項目TITLE
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumnSumTitle As String = "Report.BenrinetColumnSumTitle"

    ''' <summary>
    ''' 縦断計の表示項目内容
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumnSum As String = "Report.BenrinetColumnSum"

    ''' <summary>
    ''' 縦断計の表示項目の合計を右側に追加
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumnSumRight As String = "Report.BenrinetColumnSumRight"

    ''' <summary>
    ''' 納品重量列のページ数表示
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetNohinJuryoColumnPageCount As String = "Report.BenrinetNohinJuryoColumnPageCount"
    ''' <summary>
    ''' Benrinet copy of RePageColumn inside the same "Report." section; Benrinet has no RowStart or
    ''' RowEnd keys, unlike the base Report block.
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetRePageColumn As String = "Report.BenrinetRePageColumn"

    ''' <summary>
    ''' 出力するカラムの最大数（項目名）
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumnMax As String = "Report.BenrinetColumnMax"

    ''' <summary>
    ''' 出力するカラムの最大数（DB名）
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumnDBName As String = "Report.BenrinetColumnDBName"

    ''' <summary>
    ''' 出力するカラム覧
    ''' </summary>
    Public Shared ReadOnly Report_BenrinetColumn As String = "Report.BenrinetColumn"

    ' =====================================
    ' レポート（ゆうパック明細票）
    ' =====================================
    Public Shared ReadOnly ReportMeisai_BaseSheetName As String = "Report_Meisai.BaseSheetName"
    ''' <summary>
    ''' The section name itself contains an underscore, "Report_Meisai.", while the field prefix is
    ''' ReportMeisai_ with none; the dot, not an underscore, separates section from key.
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_PDFExport As String = "Report_Meisai.PDFExport"
    ''' <summary>
    ''' AfterExportPDFOpen for Report_Meisai; the AfterExportExplorerOpen key below exists in this
    ''' report section and in no other.
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_AfterExportPDFOpen As String = "Report_Meisai.AfterExportPDFOpen"
    ''' <summary>
    ''' Among the report sections only Report_Meisai has AfterExportExplorerOpen; outside them,
    ''' "Setting.PDFOutputExplorerOpen" is a separate key.
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_AfterExportExplorerOpen As String = "Report_Meisai.AfterExportExplorerOpen"
    Public Shared ReadOnly ReportMeisai_Date As String = "Report_Meisai.Date"
    ''' <summary>
    ''' RePageColumn and PrintArea repeat base Report key names under the Report_Meisai section;
    ''' this section has no OutputFolder key, unlike Report, OrderSheet, ReportSeikyu and
    ''' ReportMeishiDaicho.
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_RePageColumn As String = "Report_Meisai.RePageColumn"
    Public Shared ReadOnly ReportMeisai_PrintArea As String = "Report_Meisai.PrintArea"
    ''' <summary>
    ''' MeisaiNumPerPage is specific to this section and has no counterpart in the other report
    ''' sections.
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_MeisaiNumPerPage As String = "Report_Meisai.MeisaiNumPerPage"

    ''' <summary>
    ''' 特別指定 何件づつ改版するか
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_PatternListMax As String = "Report_Meisai.PatternListMax"
    ''' <summary>
    ''' 出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_RowStart As String = "Report_Meisai.RowStart"

    ''' <summary>
    ''' 出力する最後の行数
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_RowEnd As String = "Report_Meisai.RowEnd"

    ''' <summary>
    ''' 出力するカラムの最大数（項目名）
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_ColumnMax As String = "Report_Meisai.ColumnMax"

    ''' <summary>
    ''' 出力するカラムの最大数（DB名）
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_ColumnDBName As String = "Report_Meisai.ColumnDBName"

    ''' <summary>
    ''' 出力するカラム覧
    ''' </summary>
    Public Shared ReadOnly ReportMeisai_Column As String = "Report_Meisai.Column"

    ' =====================================
    ' レポート（納品請求書）
    ' =====================================
    Public Shared ReadOnly ReportSeikyu_OutputFolder As String = "ReportSeikyu.OutputFolder"
    ''' <summary>
    ''' ReportSeikyu uses a section name with no underscore, unlike Report_Meisai; the field prefix
    ''' ReportSeikyu_ maps to "ReportSeikyu.".
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_BaseSheetName As String = "ReportSeikyu.BaseSheetName"
    Public Shared ReadOnly ReportSeikyu_PDFExport As String = "ReportSeikyu.PDFExport"
    Public Shared ReadOnly ReportSeikyu_AfterExportPDFOpen As String = "ReportSeikyu.AfterExportPDFOpen"
    Public Shared ReadOnly ReportSeikyu_Date As String = "ReportSeikyu.Date"
    ''' <summary>
    ''' Tanka is the one key from OutputFolder to ListSortColumn that ReportMeishiDaicho does not
    ''' repeat; the other seven appear there under the same names.
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_Tanka As String = "ReportSeikyu.Tanka"
    Public Shared ReadOnly ReportSeikyu_RePageColumn As String = "ReportSeikyu.RePageColumn"
    ''' <summary>
    ''' ListSortColumn appears only in ReportSeikyu and ReportMeishiDaicho; the base Report block
    ''' has RePageColumnAddSort and NotReSort but no ListSortColumn.
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ListSortColumn As String = "ReportSeikyu.ListSortColumn"

    ' 印刷範囲
    Public Shared ReadOnly ReportSeikyu_PrintArea As String = "ReportSeikyu.PrintArea"
    ''' <summary>
    ''' 出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_RowStart As String = "ReportSeikyu.RowStart"

    ''' <summary>
    ''' 出力する最後の行数
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_RowEnd As String = "ReportSeikyu.RowEnd"

    ''' <summary>
    ''' 出力するカラムの最大数（項目名）
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ColumnMax As String = "ReportSeikyu.ColumnMax"

    ''' <summary>
    ''' 出力するカラムの最大数（DB名）
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ColumnDBName As String = "ReportSeikyu.ColumnDBName"

    ''' <summary>
    ''' 出力するカラム覧
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_Column As String = "ReportSeikyu.Column"

    ''' <summary>
    ''' 縦断計の納品重量(単位AC)
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ColumnSumPrice As String = "ReportSeikyu.ColumnSumPrice"
    ''' <summary>
    ''' 縦断計の納品数量
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ColumnSumCount As String = "ReportSeikyu.ColumnSumCount"

    ''' <summary>
    ''' ColumnSumOutput follows the ColumnSumPrice and ColumnSumCount keys; ReportMeishiDaicho has a
    ''' key of the same name in its own section.
    ''' </summary>
    Public Shared ReadOnly ReportSeikyu_ColumnSumOutput As String = "ReportSeikyu.ColumnSumOutput"

    ' ページ数カウント設定
    Public Shared ReadOnly ReportSeikyu_PageCount As String = "ReportSeikyu.PageCount"

    ' =====================================
    ' レポート（名刺台帳）
    ' =====================================
    Public Shared ReadOnly ReportMeishiDaicho_OutputFolder As String = "ReportMeishiDaicho.OutputFolder"
    ''' <summary>
    ''' ReportMeishiDaicho repeats the ReportSeikyu key set apart from Tanka and ColumnSumPrice, and
    ''' adds its own Katamen and Ryomen sums, so adding a key to one of the two reports and not the
    ''' other leaves them out of step.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_BaseSheetName As String = "ReportMeishiDaicho.BaseSheetName"
    Public Shared ReadOnly ReportMeishiDaicho_PDFExport As String = "ReportMeishiDaicho.PDFExport"
    Public Shared ReadOnly ReportMeishiDaicho_AfterExportPDFOpen As String = "ReportMeishiDaicho.AfterExportPDFOpen"
    Public Shared ReadOnly ReportMeishiDaicho_Date As String = "ReportMeishiDaicho.Date"
    Public Shared ReadOnly ReportMeishiDaicho_RePageColumn As String = "ReportMeishiDaicho.RePageColumn"
    Public Shared ReadOnly ReportMeishiDaicho_ListSortColumn As String = "ReportMeishiDaicho.ListSortColumn"

    ' 印刷範囲
    Public Shared ReadOnly ReportMeishiDaicho_PrintArea As String = "ReportMeishiDaicho.PrintArea"
    ''' <summary>
    ''' 出力する最初の行数
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_RowStart As String = "ReportMeishiDaicho.RowStart"

    ''' <summary>
    ''' 出力する最後の行数
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_RowEnd As String = "ReportMeishiDaicho.RowEnd"

    ''' <summary>
    ''' 出力するカラムの最大数（項目名）
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnMax As String = "ReportMeishiDaicho.ColumnMax"

    ''' <summary>
    ''' 出力するカラムの最大数（DB名）
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnDBName As String = "ReportMeishiDaicho.ColumnDBName"

    ''' <summary>
    ''' 出力するカラム覧
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_Column As String = "ReportMeishiDaicho.Column"

    ''' <summary>
    ''' 縦断計の納品数量
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumCount As String = "ReportMeishiDaicho.ColumnSumCount"

    ''' <summary>
    ''' Katamen and Ryomen count keys sit beside the single ColumnSumCount in this section;
    ''' ReportSeikyu has only ColumnSumCount and ColumnSumPrice.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumKatamenCount As String = "ReportMeishiDaicho.ColumnSumKatamenCount"
    ''' <summary>
    ''' Ryomen partner of the Katamen count key in the same section.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumRyomenCount As String = "ReportMeishiDaicho.ColumnSumRyomenCount"

    ''' <summary>
    ''' The MoskmNum keys follow the same Katamen and Ryomen pairing; "Moskm" is kept as written in
    ''' both key texts.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumKatamenMoskmNum As String = "ReportMeishiDaicho.ColumnSumKatamenMoskmNum"
    ''' <summary>
    ''' Ryomen partner of the Katamen MoskmNum key.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumRyomenMoskmNum As String = "ReportMeishiDaicho.ColumnSumRyomenMoskmNum"

    ''' <summary>
    ''' Same key name as ReportSeikyu.ColumnSumOutput under a different section, so the two reports
    ''' keep separate values.
    ''' </summary>
    Public Shared ReadOnly ReportMeishiDaicho_ColumnSumOutput As String = "ReportMeishiDaicho.ColumnSumOutput"

    ' ページ数カウント設定
    Public Shared ReadOnly ReportMeishiDaicho_PageCount As String = "ReportMeishiDaicho.PageCount"

    ' =====================================
    ' レポート（ラベル）
    ' =====================================
    Public Shared ReadOnly Label_OutputFolder As String = "Label.OutputFolder"
    ''' <summary>
    ''' Label keys form a smaller set with no AfterExportPDFOpen, Date or RePageColumn: only output
    ''' folder, sheet name, export, print area, row range and the column trio.
    ''' </summary>
    Public Shared ReadOnly Label_BaseSheetName As String = "Label.BaseSheetName"
    Public Shared ReadOnly Label_PDFExport As String = "Label.PDFExport"
    ''' <summary>
    ''' Label's print area; LabelGalnofen has its own PrintArea under its own section.
    ''' </summary>
    Public Shared ReadOnly Label_PrintArea As String = "Label.PrintArea"

    ''' <summary>
    ''' These row keys carry no doc comment but use the same names as the documented Report.RowStart
    ''' and Report.RowEnd.
    ''' </summary>
    Public Shared ReadOnly Label_RowStart As String = "Label.RowStart"

    ''' <summary>
    ''' Pairs with Label.RowStart; LabelGalnofen has its own RowStart and RowEnd.
    ''' </summary>
    Public Shared ReadOnly Label_RowEnd As String = "Label.RowEnd"

    ''' <summary>
    ''' ColumnMax, ColumnDBName and Column repeat in LabelGalnofen with the same names, so only the
    ''' section tells the two label layouts apart.
    ''' </summary>
    Public Shared ReadOnly Label_ColumnMax As String = "Label.ColumnMax"

    Public Shared ReadOnly Label_ColumnDBName As String = "Label.ColumnDBName"

    ''' <summary>
    ''' Column key that ends the Label block.
    ''' </summary>
    Public Shared ReadOnly Label_Column As String = "Label.Column"

    ''' <summary>
    ''' 面付け追加時
    ''' 面付け座標にラベルを追加する
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_OutputFolder As String = "LabelGalnofen.OutputFolder"
    ''' <summary>
    ''' LabelGalnofen repeats the key names used by "Label." but in its own section. The two sets are
    ''' configured separately.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_BaseSheetName As String = "LabelGalnofen.BaseSheetName"
    ''' <summary>
    ''' This is the PDF export setting for LabelGalnofen.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_PDFExport As String = "LabelGalnofen.PDFExport"
    ''' <summary>
    ''' This is the print area for LabelGalnofen.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_PrintArea As String = "LabelGalnofen.PrintArea"

    ''' <summary>
    ''' This pairs with LabelGalnofen.RowEnd.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_RowStart As String = "LabelGalnofen.RowStart"

    ''' <summary>
    ''' This is the end row that goes with LabelGalnofen.RowStart.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_RowEnd As String = "LabelGalnofen.RowEnd"

    ''' <summary>
    ''' This is the column maximum for LabelGalnofen.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_ColumnMax As String = "LabelGalnofen.ColumnMax"

    ''' <summary>
    ''' This is the DB-name side of the LabelGalnofen columns.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_ColumnDBName As String = "LabelGalnofen.ColumnDBName"

    ''' <summary>
    ''' This holds the list of columns for LabelGalnofen.
    ''' </summary>
    Public Shared ReadOnly LabelGalnofen_Column As String = "LabelGalnofen.Column"

    ' =====================================
    ' レポート（Lordara）
    ' =====================================
    Public Shared ReadOnly ReportLordara_OutputNohin_BaseSheetName As String = "ReportLordara_OutputNohin.BaseSheetName"
    ''' <summary>
    ''' The Lordara report keys use three separate sections, "ReportLordara_OutputNohin.",
    ''' "ReportLordara_NohinList." and "ReportLordara_Atena.". Each one repeats the same set of
    ''' key names, so a new key has to be added to every section that needs it.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_PDFExport As String = "ReportLordara_OutputNohin.PDFExport"
    ''' <summary>
    ''' AfterExportPDFOpen and Date appear in all three ReportLordara sections; none of the three
    ''' has an OutputFolder key, unlike the Report and ReportSeikyu sections.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_AfterExportPDFOpen As String = "ReportLordara_OutputNohin.AfterExportPDFOpen"
    ''' <summary>
    ''' Date for OutputNohin; NohinList and Atena each have a Date key of their own.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_Date As String = "ReportLordara_OutputNohin.Date"
    ''' <summary>
    ''' ShoriDateFrom and ShoriDateTo exist only in the OutputNohin section; NohinList and Atena
    ''' have no keys with these names, so the three key sets are not identical.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_ShoriDateFrom As String = "ReportLordara_OutputNohin.ShoriDateFrom"
    ''' <summary>
    ''' To partner of ShoriDateFrom in the same section.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_ShoriDateTo As String = "ReportLordara_OutputNohin.ShoriDateTo"

    ''' <summary>
    ''' From RePageColumn down to Column, the three ReportLordara sections use the same key names in
    ''' the same order.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_RePageColumn As String = "ReportLordara_OutputNohin.RePageColumn"
    Public Shared ReadOnly ReportLordara_OutputNohin_PrintArea As String = "ReportLordara_OutputNohin.PrintArea"

    ''' <summary>
    ''' Row range start for OutputNohin, paired with RowEnd below.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_RowStart As String = "ReportLordara_OutputNohin.RowStart"

    Public Shared ReadOnly ReportLordara_OutputNohin_RowEnd As String = "ReportLordara_OutputNohin.RowEnd"

    ''' <summary>
    ''' Start of the column trio for OutputNohin.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_ColumnMax As String = "ReportLordara_OutputNohin.ColumnMax"

    Public Shared ReadOnly ReportLordara_OutputNohin_ColumnDBName As String = "ReportLordara_OutputNohin.ColumnDBName"

    ''' <summary>
    ''' Column key that ends the OutputNohin section.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_OutputNohin_Column As String = "ReportLordara_OutputNohin.Column"

    ''' <summary>
    ''' This is the "ReportLordara_NohinList." section, which has the same key names as
    ''' OutputNohin.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_NohinList_BaseSheetName As String = "ReportLordara_NohinList.BaseSheetName"
    ''' <summary>
    ''' NohinList keys match OutputNohin's except for the two ShoriDate keys, which this section
    ''' lacks.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_NohinList_PDFExport As String = "ReportLordara_NohinList.PDFExport"
    Public Shared ReadOnly ReportLordara_NohinList_AfterExportPDFOpen As String = "ReportLordara_NohinList.AfterExportPDFOpen"
    Public Shared ReadOnly ReportLordara_NohinList_Date As String = "ReportLordara_NohinList.Date"

    ''' <summary>
    ''' RePageColumn and PrintArea for NohinList, in the same order as in OutputNohin.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_NohinList_RePageColumn As String = "ReportLordara_NohinList.RePageColumn"
    Public Shared ReadOnly ReportLordara_NohinList_PrintArea As String = "ReportLordara_NohinList.PrintArea"

    ''' <summary>
    ''' Row range start for NohinList.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_NohinList_RowStart As String = "ReportLordara_NohinList.RowStart"

    Public Shared ReadOnly ReportLordara_NohinList_RowEnd As String = "ReportLordara_NohinList.RowEnd"

    ''' <summary>
    ''' Column trio for NohinList begins here.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_NohinList_ColumnMax As String = "ReportLordara_NohinList.ColumnMax"

    Public Shared ReadOnly ReportLordara_NohinList_ColumnDBName As String = "ReportLordara_NohinList.ColumnDBName"

    Public Shared ReadOnly ReportLordara_NohinList_Column As String = "ReportLordara_NohinList.Column"

    ''' <summary>
    ''' This is the "ReportLordara_Atena." section, which has the same key names as NohinList.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_Atena_BaseSheetName As String = "ReportLordara_Atena.BaseSheetName"
    ''' <summary>
    ''' Atena repeats NohinList's key names exactly, so these two sections differ only by their
    ''' section words.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_Atena_PDFExport As String = "ReportLordara_Atena.PDFExport"
    Public Shared ReadOnly ReportLordara_Atena_AfterExportPDFOpen As String = "ReportLordara_Atena.AfterExportPDFOpen"
    Public Shared ReadOnly ReportLordara_Atena_Date As String = "ReportLordara_Atena.Date"

    ''' <summary>
    ''' RePageColumn and PrintArea for Atena.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_Atena_RePageColumn As String = "ReportLordara_Atena.RePageColumn"
    Public Shared ReadOnly ReportLordara_Atena_PrintArea As String = "ReportLordara_Atena.PrintArea"

    ''' <summary>
    ''' Row range start for Atena.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_Atena_RowStart As String = "ReportLordara_Atena.RowStart"

    Public Shared ReadOnly ReportLordara_Atena_RowEnd As String = "ReportLordara_Atena.RowEnd"

    ''' <summary>
    ''' Column trio for Atena begins here, ending the ReportLordara keys.
    ''' </summary>
    Public Shared ReadOnly ReportLordara_Atena_ColumnMax As String = "ReportLordara_Atena.ColumnMax"

    Public Shared ReadOnly ReportLordara_Atena_ColumnDBName As String = "ReportLordara_Atena.ColumnDBName"

    Public Shared ReadOnly ReportLordara_Atena_Column As String = "ReportLordara_Atena.Column"

    ' =====================================
    ' 自動CSVインポート設定（Lordara向け）
    ' =====================================
    ' 自動インポートフラグ
    Public Shared ReadOnly AutoCSVImport_AutoImport As String = "AutoCSVImport.AutoImport"

    ' インポートするファイルの拡張子
    Public Shared ReadOnly AutoCSVImport_ImportExt As String = "AutoCSVImport.ImportExt"

    ' インポート処理の実行時間
    Public Shared ReadOnly AutoCSVImport_ImportTime As String = "AutoCSVImport.ImportTime"

    ' インポートファイルのCSVインポート後の削除フラグ
    Public Shared ReadOnly AutoCSVImport_FileDeleteAfterImport As String = "AutoCSVImport.FileDeleteAfterImport"

    ' インポート時の1行目を無視するフラグ
    Public Shared ReadOnly AutoCSVImport_IgnoreFirstRow As String = "AutoCSVImport.IgnoreFirstRow"

    ' インポート後の処理結果をテキストに記して表示する 
    Public Shared ReadOnly AutoCSVImport_ShowImportTextAfterImport As String = "AutoCSVImport.ShowImportTextAfterImport"

    ' インポートを実行する条件（タイトル行に記される文字列） 
    Public Shared ReadOnly AutoCSVImport_ResultTextFormatTitle As String = "AutoCSVImport.ResultTextFormatTitle"

    ' インポートを実行する条件（データ行に記される文字列） 
    Public Shared ReadOnly AutoCSVImport_ResultTextFormatData As String = "AutoCSVImport.ResultTextFormatData"

    ' インポート実行時の各CSV項目へのマッピング設定（CSV内の項目位置）
    Public Shared ReadOnly AutoCSVImport_ImportCount As String = "AutoCSVImport.ImportCount"

    ' インポート実行時の各CSV項目へのマッピング設定（定義名）
    Public Shared ReadOnly AutoCSVImport_Import_DefineName As String = "AutoCSVImport.Import_DefineName"

    ' インポート実行時の各CSV項目へのマッピング設定（組織ID）
    Public Shared ReadOnly AutoCSVImport_Import_OrgaID As String = "AutoCSVImport.Import_OrgaID"

    ' インポート実行時の各CSV項目へのマッピング設定（片面／両面区分）
    Public Shared ReadOnly AutoCSVImport_Import_PrintSide As String = "AutoCSVImport.Import_PrintSide"

    ' インポート実行時の各CSV項目へのマッピング設定（表面面付定義ID）
    Public Shared ReadOnly AutoCSVImport_Import_OmotePatternID As String = "AutoCSVImport.Import_OmotePatternID"

    ' インポート実行時の各CSV項目へのマッピング設定（裏面面付定義ID）
    Public Shared ReadOnly AutoCSVImport_Import_UraPatternID As String = "AutoCSVImport.Import_UraPatternID"

    ' インポート実行時の各CSV項目へのマッピング設定（フォルダ）
    Public Shared ReadOnly AutoCSVImport_Import_Folder As String = "AutoCSVImport.Import_Folder"

    '' =====================================
    '' メール等（MAC側をコピー）
    '' =====================================
    ' SMTPサーバー
    Public Shared ReadOnly MailServer As String = "Setting.Server"
    ' アカウント
    Public Shared ReadOnly MailAccount As String = "Setting.Account"
    ' パスワード
    Public Shared ReadOnly MailPassword As String = "Setting.Password"
    ' メールタイトル
    Public Shared ReadOnly MailTitle As String = "Setting.MailTitle"
    ' ポート番号
    Public Shared ReadOnly MailPortNo As String = "Setting.PortNo"

    ' 受信タイプ
    Public Shared ReadOnly MailRecvType As String = "Setting.RecvType"
    ' CRAM
    Public Shared ReadOnly MailCRAM As String = "Setting.CRAM"
    ' APOP
    Public Shared ReadOnly MailAPOP As String = "Setting.APOP"
    ' SSL
    Public Shared ReadOnly MailSSL As String = "Setting.SSL"

    ' 自動受信フラグ
    Public Shared ReadOnly MailAutoRecv As String = "Setting.AutoRecv"

    ' 設定時刻
    Public Shared ReadOnly MailAutoRecvType As String = "Setting.AutoRecieveType"

    ' 設定時刻
    Public Shared ReadOnly MailAutoRecvInterval As String = "Setting.AutoRecvInterval"

    ' 設定時刻
    Public Shared ReadOnly MailAutoRecvTime As String = "Setting.AutoRecieveTime"

    ' Ver.4.1.0 Add 2018/10/19
    Public Shared ReadOnly MailAuthProtocol As String = "Setting.AuthProtocol"

    ' テンポラリファイルの拡張子
    Public Shared ReadOnly MailTempExt As String = "Setting.MailTempExt"

    ''' <summary>
    ''' 原稿検索モード
    ''' </summary>
    Public Shared ReadOnly GenkoSearchMode As String = "Setting.GenkoSearchMode"
    ''' <summary>
    ''' 原稿検索モード（イージー）
    ''' </summary>
    Public Shared ReadOnly GenkoSearchMode_Easy As String = "Setting.GenkoSearchMode_Easy"

    ''' <summary>
    ''' 原稿リスト文字サイズ
    ''' </summary>
    Public Shared ReadOnly GenkoListCharSize As String = "Setting.GenkoList"
    ''' <summary>
    ''' 原稿リスト文字サイズ（イージー）
    ''' </summary>
    Public Shared ReadOnly GenkoListEasyCharSize As String = "Setting.GenkoList_Easy"

    ''' <summary>
    ''' 印刷履歴リスト文字サイズ
    ''' </summary>
    Public Shared ReadOnly PrintHistoryListCharSize As String = "Setting.PrintHistoryList"

    ''' <summary>
    ''' マスタリスト文字サイズ
    ''' </summary>
    Public Shared ReadOnly MasterListCharSize As String = "Setting.MasterList"

    ''' <summary>
    ''' 原稿リスト取得件数
    ''' </summary>
    Public Shared ReadOnly ListMaxGenkoList As String = "Setting.ListMaxGenkoList"

    ''' <summary>
    ''' マスタリスト取得件数
    ''' </summary>
    Public Shared ReadOnly ListMaxMasterList As String = "Setting.ListMaxMasterList"

    ''' <summary>
    ''' 印刷履歴リスト取得件数
    ''' </summary>
    Public Shared ReadOnly ListMaxPrintRirekiList As String = "Setting.ListMaxPrintRirekiList"

    ''' <summary>
    ''' インポートボタン表示フラグ
    ''' </summary>
    Public Shared ReadOnly ImportButton As String = "Setting.ImportButton"

    ''' <summary>
    ''' PDF出力先フォルダ表示設定
    ''' （一度だけ出力・都度出力時に毎回必ず出力先を指定する場合に使用を想定）
    ''' </summary>
    Public Shared ReadOnly PDFOutputFolder As String = "Setting.PDFOutputFolder"

    ''' <summary>
    ''' PDF出力後にエクスプローラーで自動的にフォルダを開くフラグ
    ''' </summary>
    Public Shared ReadOnly PDFOutputExplorerOpen As String = "Setting.PDFOutputExplorerOpen"

    ''' <summary>
    ''' カスタマイズカラー
    ''' </summary>
    Public Shared ReadOnly CustomColor As String = "Color.CustomColor"

    ''' <summary>
    ''' 暗号化キー
    ''' </summary>
    Public Shared ReadOnly CipherKey As String = "Cipher.Key"

    ''' <summary>
    ''' 自動照合モード
    ''' </summary>
    Public Shared ReadOnly AutoVerificationMode As String = "AutoVerification.Mode"

    ''' <summary>
    ''' 自動照合
    ''' 追加条件
    ''' </summary>
    Public Shared ReadOnly AutoVerificationAddWhere As String = "AutoVerification.AddWhere"

    ''' <summary>
    ''' Paspo CSV出力
    ''' 0= 表裏単位・配送単位
    ''' 1= 表裏、配送区分なし
    ''' 2= 表裏、配送区分あり
    ''' </summary>
    Public Shared ReadOnly Paspo_CSV As String = "Paspo.CSV"

    ''' <summary>
    ''' ソート初期条件
    ''' </summary>
    Public Shared ReadOnly Paspo_SortInitWhere As String = "Paspo.SortInitWhere"

    ''' <summary>
    ''' ソート初期条件
    ''' 0= 表面・裏面無し
    ''' 1= 表面・裏面あり
    ''' 2= 追加2 片面
    ''' 3= 追加2 両面
    ''' 4= 追加7 片面
    ''' 5= 追加7 両面
    ''' </summary>
    Public Shared ReadOnly Paspo_SortSide As String = "Paspo.SortSide"

    ''' <summary>
    ''' ソート初期条件
    ''' 0= 全て表示
    ''' 1= 地区別
    ''' 2= 2桁地区記号
    ''' </summary>
    Public Shared ReadOnly Paspo_SortHaiso As String = "Paspo.SortHaiso"

    ' =====================================
    ' 固有処理
    ' =====================================
    ''' <summary>
    ''' RRK管理情報タブを表示する
    ''' </summary>
    Public Shared ReadOnly Fixed_viewRRK As String = "Fixed.viewRRK"

    ''' <summary>
    ''' 面付け詳細タブを表示する
    ''' </summary>
    Public Shared ReadOnly Fixed_viewMentsuke As String = "Fixed.viewMentsuke"

    ''' <summary>
    ''' Unicorn物流連携 / オーダーNOを表示する
    ''' </summary>
    Public Shared ReadOnly Fixed_UnicornOrderNo As String = "Fixed.UnicornOrderNo"

    ''' <summary>
    ''' 郵便番号バーコード項目を表示する
    ''' </summary>
    Public Shared ReadOnly Fixed_YubinBarcodeView As String = "Fixed.YubinBarcodeView"


    'Ver.3.0.5追加
    ' =====================================
    ' 固有処理
    ' =====================================
    ''' <summary>
    ''' 明朝対応反映ボタンを表示する
    ''' </summary>
    Public Shared ReadOnly Fixed_viewFONTRULE As String = "Fixed.viewFONTRULE"

    ' =====================================
    ' 固有処理 / RRK
    ' =====================================
    ''' <summary>
    ''' RRK連携CSV取り込み
    ''' フォルダ定期検索項目追加
    ''' </summary>
    Public Shared ReadOnly Fixed_RRKCSV As String = "Fixed.RRKCSV"

    ' =====================================
    ' 履歴印刷 / RRK
    ' =====================================
    ''' <summary>
    ''' 履歴印刷 / 代表者をWHERE条件として使用する
    ''' </summary>
    Public Shared ReadOnly Fixed_RirekiMeishiNo As String = "Fixed.RirekiMeishiNo"

    ''' <summary>
    ''' MYPLUS_Sort, RirekiHaiso and Nohin_Sort sit in the "Fixed." section; the MYPlus label key
    ''' further down uses a separate "MYPlus." section written in different case.
    ''' </summary>
    Public Shared ReadOnly Fixed_MYPLUS_Sort As String = "Fixed.MYPLUS_Sort"
    ''' <summary>
    ''' Fixed-section key whose field name is the key name after "Fixed_".
    ''' </summary>
    Public Shared ReadOnly Fixed_RirekiHaiso As String = "Fixed.RirekiHaiso"
    ''' <summary>
    ''' Nohin_Sort keeps its underscore after the dot, giving "Fixed.Nohin_Sort".
    ''' </summary>
    Public Shared ReadOnly Fixed_Nohin_Sort As String = "Fixed.Nohin_Sort"

    ' =====================================
    ' レポート（封筒）
    ' =====================================
    ''' <summary>
    ''' バーコード幅
    ''' </summary>
    Public Shared ReadOnly Envelop_BarcodeWidth As String = "Envelop.BarcodeWidth"

    ''' <summary>
    ''' バーコード高さ
    ''' </summary>
    Public Shared ReadOnly Envelop_BarcodeHeight As String = "Envelop.BarcodeHeight"

    ''' <summary>
    ''' 配区改行
    ''' </summary>
    Public Shared ReadOnly Envelop_NewLineDeliver As String = "Envelop.NewLineDeliver"

    ''' <summary>
    ''' 依頼元住所部署改行
    ''' </summary>
    Public Shared ReadOnly Envelop_NewLineOrderInfoBusho As String = "Envelop.NewLineOrderInfoBusho"

    ''' <summary>
    ''' 商品名区切り文字
    ''' </summary>
    Public Shared ReadOnly Envelop_ShohinNameSepChar As String = "Envelop.ShohinNameSepChar"

    '' =====================================
    '' PBS設定
    '' =====================================
    ' エラーパターン設定
    Public Shared ReadOnly PBS_ErrorPatternString As String = "PBS.ErrorPatternString"
    ''' <summary>
    ''' Second key in the "PBS." section; "System.PBS" in the first block is a different key that
    ''' uses the same word.
    ''' </summary>
    Public Shared ReadOnly PBS_KoyuImagePath As String = "PBS.KoyuImagePath"

    ' =====================================
    ' 固有処理 / Lordara
    ' =====================================
    Public Shared ReadOnly Lordara_Mode As String = "Lordara.Mode"
    ''' <summary>
    ''' The Lordara keys in this block share the "Lordara." section.
    ''' </summary>
    Public Shared ReadOnly Lordara_Tax As String = "Lordara.Tax"
    ''' <summary>
    ''' This key is in the "Lordara." section.
    ''' </summary>
    Public Shared ReadOnly Lordara_ReportWarningCount As String = "Lordara.ReportWarningCount"
    ' Ver.5.1.0.43 2025.03.06 Add Start
    Public Shared ReadOnly Lordara_AtenaBrimelixOrgaID As String = "Lordara.AtenaBrimelixOrgaID"
    ' Ver.5.1.0.43 2025.03.06 Add End

    ' =====================================
    ' 固有処理 / Lorsara
    ' =====================================
    ''' <summary>
    ''' Murataラベル印刷
    ''' </summary>
    Public Shared ReadOnly Lorsara_LabelPrint As String = "Lorsara.LabelPrint"

    ' =====================================
    ' 固有処理 / Lorsara 請求CSV出力
    ' =====================================
    Public Shared ReadOnly Lorsara_SeikyuCSV As String = "Lorsara.SeikyuCSV"
    ''' <summary>
    ''' The Lorsara invoice CSV keys from here on all start with "SeikyuCSV_" after the section
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_CharCode As String = "Lorsara.SeikyuCSV_CharCode"
    ''' <summary>
    ''' The section is "Lorsara.", which differs by one letter from the "Lordara." section above, so
    ''' the two are separate; HeaderDoubleQuotation and GenkaCode keep the SeikyuCSV_ stem after the
    ''' dot.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_HeaderDoubleQuotation As String = "Lorsara.SeikyuCSV_HeaderDoubleQuotation"
    ''' <summary>
    ''' GenkaCode member of the SeikyuCSV_ group in the "Lorsara." section.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_GenkaCode As String = "Lorsara.SeikyuCSV_GenkaCode"
    ''' <summary>
    ''' This is the TransactionCode key for the Lorsara invoice CSV.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_TransactionCode As String = "Lorsara.SeikyuCSV_TransactionCode"
    ''' <summary>
    ''' This is the StorageCode key for the Lorsara invoice CSV.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_StorageCode As String = "Lorsara.SeikyuCSV_StorageCode"
    ''' <summary>
    ''' This is the Quantity key for the Lorsara invoice CSV.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_Quantity As String = "Lorsara.SeikyuCSV_Quantity"
    ''' <summary>
    ''' ShippingDate has no doc comment but follows the same SeikyuCSV_ pattern as Quantity and
    ''' Deadline.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_ShippingDate As String = "Lorsara.SeikyuCSV_ShippingDate"
    ''' <summary>
    ''' This is the Deadline key for the Lorsara invoice CSV.
    ''' </summary>
    Public Shared ReadOnly Lorsara_SeikyuCSV_Deadline As String = "Lorsara.SeikyuCSV_Deadline"

    ' =====================================
    ' 固有処理 / Welbetor
    ' =====================================
    Public Shared ReadOnly Welbetor_LocationCodePrint As String = "Welbetor.LocationCodePrint"
    ''' <summary>
    ''' This pairs with Welbetor.LocationCodePrint.
    ''' </summary>
    Public Shared ReadOnly Welbetor_LocationCodeOffset As String = "Welbetor.LocationCodeOffset"
    ''' <summary>
    ''' This key is in the "QR." section, not "Welbetor.", even though it sits in this block. Moving
    ''' it or renaming its section changes the key that is read.
    ''' </summary>
    Public Shared ReadOnly QR_Margin As String = "QR.Margin"

    ' =====================================
    ' 固有処理 / MYPLUS
    ' =====================================
    ''' <summary>
    ''' MYPLUSラベル印刷
    ''' </summary>
    Public Shared ReadOnly MYPlus_LabelPrint As String = "MYPlus.LabelPrint"

    ' =====================================
    ' 固有処理 / NORRARIX
    ' =====================================
    ''' <summary>
    ''' オーダーシート
    ''' </summary>
    Public Shared ReadOnly Norrarix_OrderSheet As String = "Norrarix.OrderSheet"
    ''' <summary>
    ''' This key is in the "Norrarix." section with Norrarix.OrderSheet.
    ''' </summary>
    Public Shared ReadOnly Norrarix_DeliveryType As String = "Norrarix.DeliveryType"

    ''' <summary>
    ''' This key is in the "Norrarix." section.
    ''' </summary>
    Public Shared ReadOnly Norrarix_Seikyu As String = "Norrarix.Seikyu"

    ' =====================================
    ' 検索開始日時
    ' =====================================
    Public Shared ReadOnly Search_DateTime As String = "Search.DateTime"

    ' =====================================
    ' Selralin（履歴集計）
    ' =====================================
    ''' <summary>
    ''' Selralin専用単価ファイル（Selralin_TNK_tbl.csv）の出力
    ''' </summary>
    Public Shared ReadOnly Selralin_PriceTable As String = "Selralin.PriceTable"

    ''' <summary>
    ''' Selralin専用 履歴集計のCSVに項目追加
    ''' </summary>
    Public Shared ReadOnly Selralin_RirekiShukei As String = "Selralin.RirekiShukei"

    ''' <summary>
    ''' Selralin専用 履歴集計CSV出力時の文字コード
    ''' </summary>
    Public Shared ReadOnly Selralin_RirekiShukei_CharCode As String = "Selralin.RirekiShukei_CharCode"

    ''' <summary>
    ''' Selralin専用 履歴集計CSV出力時の二重引用符
    ''' </summary>
    Public Shared ReadOnly Selralin_RirekiShukei_DoubleQuotation As String = "Selralin.RirekiShukei_DoubleQuotation"

    ' =====================================
    ' 固有処理 / Rennotec
    ' =====================================
    ''' <summary>
    ''' 送り状・封筒に「上記以外70」を印刷
    ''' </summary>
    Public Shared ReadOnly Rennotec_Add70Mentsuke As String = "Rennotec.Add70Mentsuke"

    ' =====================================
    ' 固有処理 / Galnofen（エクセル貼付帳票用）
    ' =====================================
    Public Shared ReadOnly Galnofen_LabelPrint As String = "Galnofen.LabelPrint"

End Class
