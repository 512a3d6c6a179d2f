''' <summary>
''' Defines the shared constants the rest of the program refers to by name: date and time format
''' strings, view keys, database table and column names, file, program, DLL and folder names, file
''' extensions, XML element names for the settings files, symbol strings used when building
''' expressions, code values for several option sets, and command templates for printer settings. It
''' contains no procedures, so each value takes effect wherever it is read, and changing one changes
''' every path, table or key built from it. The fields in the PDF option block are variables, not
''' constants, and hold run-time option state shared across the program.
''' </summary>
Module mdNotation

#Region " 記号定数(共通) "
    ''' <summary>
    ''' Time-of-day strings that bound a whole day; they have no leading space, so the caller
    ''' supplies the separator when joining them to a date.
    ''' </summary>
    Public Const C_DATETIME_START As String = "00:00:00"
    Public Const C_DATETIME_END As String = "23:59:59"
    ''' <summary>
    ''' These are .NET custom format patterns: HH is the 24-hour hour, MM the month and mm the
    ''' minute. A slash in a format pattern is the culture's date separator, so the output shows a
    ''' literal slash only on cultures that use one.
    ''' </summary>
    Public Const C_DATETIME_FORMAT As String = "yyyy/MM/dd HH:mm:ss"
    ''' <summary>
    ''' Produces fixed-width 14-digit text with no separators, whose text order equals chronological
    ''' order.
    ''' </summary>
    Public Const C_DATETIME_FORMAT2 As String = "yyyyMMddHHmmss"
    Public Const C_DATE_FORMAT As String = "yyyy/MM/dd"
    ''' <summary>
    ''' The same initial date appears in a hyphen form and a slash form; keep both values in step if
    ''' either changes.
    ''' </summary>
    Public Const C_DATE_INIT As String = "1980-01-01"
    Public Const C_DATE_INIT_SLASH As String = "1980/01/01"
    ''' <summary>
    ''' A literal time value with milliseconds, not a format pattern.
    ''' </summary>
    Public Const C_TIME_INIT As String = "00:00:00.000"
    ''' <summary>
    ''' Unlike C_DATETIME_START this value begins with a half-width space, so it can be appended
    ''' straight after a date string.
    ''' </summary>
    Public Const C_TIME_Zero As String = " 00:00:00"
    Public Const C_TIME_FORMAT As String = "HH:mm:ss"

    ''' <summary>
    ''' Each view key is a distinct upper-case string; the text is the key itself, so renaming a
    ''' constant is harmless but changing its text is not.
    ''' </summary>
    Public Const C_VIEW_MSD As String = "MSD"
    Public Const C_VIEW_PTM As String = "PTM"
    Public Const C_VIEW_BUNRUI2 As String = "BUNRUI2"
    Public Const C_VIEW_DAICHO_CSV As String = "DAICHO_CSV"
    Public Const C_VIEW_DAICHO_MSD As String = "DAICHO_MSD"
    Public Const C_VIEW_MENTSUKE As String = "MENTSUKE"
    Public Const C_VIEW_MEISAI As String = "MEISAI"
    Public Const C_VIEW_MEISAI_CSV As String = "MEISAI_CSV"
    Public Const C_VIEW_FONTRULE As String = "FONTRULE"
    Public Const C_VIEW_INYO As String = "INYO"
    Public Const C_VIEW_RRK As String = "RRK"

    ' DBテーブル名
    Public Const C_TABLE_ADDRESS As String = "tblAddress"
    ''' <summary>
    ''' Table names keep their mixed casing, as in tblEPOCHGenko and tblPriceTable, and must match
    ''' the schema names exactly.
    ''' </summary>
    Public Const C_TABLE_BUNRUI1 As String = "tblBunrui1"
    Public Const C_TABLE_BUNRUI2 As String = "tblBunrui2"
    Public Const C_TABLE_CSVEXPORTDEF As String = "tblCSVExportDef"
    Public Const C_TABLE_CSVIMPORTCOLUMN As String = "tblCSVImportColumn"
    Public Const C_TABLE_CSVIMPORTDEF As String = "tblCSVImportDef"
    Public Const C_TABLE_DAICHO As String = "tblDaicho"
    Public Const C_TABLE_DAISHI As String = "tblDaishi"
    Public Const C_TABLE_DENPYONO As String = "tblDenpyoNo"
    Public Const C_TABLE_EPOCH As String = "tblEPOCH"
    Public Const C_TABLE_EPOCHGenko As String = "tblEPOCHGenko"
    Public Const C_TABLE_FONT As String = "tblFont"
    Public Const C_TABLE_FONTCOMBI As String = "tblFontCombi"
    Public Const C_TABLE_FONTRULE As String = "tblFontRule"
    Public Const C_TABLE_GAIJI As String = "tblGaiji"
    Public Const C_TABLE_GENKO As String = "tblGenko"
    Public Const C_TABLE_GENKOGAIJI As String = "tblGenkoGaiji"
    Public Const C_TABLE_INYO As String = "tblInyo"
    Public Const C_TABLE_JIDORI As String = "tblJidori"
    Public Const C_TABLE_LOCK As String = "tblLock"
    Public Const C_TABLE_MENTSUKE As String = "tblMentsuke"
    Public Const C_TABLE_MOSKM As String = "tblMoskm"
    Public Const C_TABLE_OFFSET As String = "tblOffset"
    Public Const C_TABLE_PARTSFILE As String = "tblPartsFile"
    Public Const C_TABLE_PATTERN As String = "tblPattern"
    Public Const C_TABLE_PriceTable As String = "tblPriceTable"
    ''' <summary>
    ''' The four Rireki tables pair by name with tblAddress, tblGenko, tblMoskm and tblPartsFile.
    ''' </summary>
    Public Const C_TABLE_RIREKIADDRESS As String = "tblRirekiAddress"
    Public Const C_TABLE_RIREKIGENKO As String = "tblRirekiGenko"
    Public Const C_TABLE_RIREKIMOSKM As String = "tblRirekiMoskm"
    Public Const C_TABLE_RIREKIPARTSFILE As String = "tblRirekiPartsFile"
    Public Const C_TABLE_SEARCH As String = "tblSearch"
    Public Const C_TABLE_SEISAKUTANTO As String = "tblSeisakuTanto"
    Public Const C_TABLE_SendPrice As String = "tblSendPrice"
    Public Const C_TABLE_VIEWLIST As String = "tblViewList"
    Public Const C_TABLE_ZIPCODE As String = "tblZipCode"

    ''' <summary>
    ''' Same text as C_EXT_JTF without the leading dot.
    ''' </summary>
    Public Const C_PATTERN_JTF As String = "JTF"

    ' DBカラム名
    Public Const C_DBCOL_LID As String = "lID"
    ''' <summary>
    ''' Column names carry a lower-case letter prefix that is part of the name itself.
    ''' </summary>
    Public Const C_DBCOL_SNAME As String = "sName"
    Public Const C_DBCOL_SDATA As String = "sData"
    Public Const C_DBCOL_SFILENAME As String = "sFileName"
    Public Const C_DBCOL_SSEI As String = "sSei"
    Public Const C_DBCOL_SMEI As String = "sMei"
    Public Const C_DBCOL_LSORT As String = "lSort"
    Public Const C_DBCOL_PatternID As String = "lPatternID"
    Public Const C_DBCOL_PrintSide As String = "lPrintSide"

    ''' <summary>
    ''' Ends with an underscore, so it is a prefix to be joined with another column name rather than
    ''' a whole column name.
    ''' </summary>
    Public Const C_DBCOL_URA_COLUMN As String = "ura_"

    ' ファイル種別
    Public Const C_FILETYPE_IMAGE As Integer = 1
    ''' <summary>
    ''' File type codes skip 3 and 4. The seven codes from 1 to 9 appear in the same order as the
    ''' seven InitFolder element names from C_CONFIG_INITFOLDER_IMAGE to C_CONFIG_INITFOLDER_BWD.
    ''' </summary>
    Public Const C_FILETYPE_CSV As Integer = 2
    Public Const C_FILETYPE_BWDCSVZIP As Integer = 5
    Public Const C_FILETYPE_PATTERN As Integer = 6
    Public Const C_FILETYPE_DatabaseBackup As Integer = 7
    Public Const C_FILETYPE_DAT As Integer = 8
    Public Const C_FILETYPE_BWD As Integer = 9

    ' アプリケーション名
    Public Const C_Application_Excel As String = "Excel.Application"

    ' プログラム名
    Public Const C_FILE_DTFEXE As String = "DTF.exe"
    Public Const C_FILE_FONTPATHEXE As String = "FontPath.exe"
    Public Const C_FILE_EXPLORER As String = "Explorer.exe"
    Public Const C_FILE_NOTEPAD As String = "Notepad.exe"

    ' ファイル名(固定)
    Public Const C_FILE_JIDORI As String = "NamePtrn.dat"
    ''' <summary>
    ''' The font file and its output counterpart differ only by the _Output suffix before the
    ''' extension.
    ''' </summary>
    Public Const C_FILE_FONT As String = "NameCard_TT.ftf"

    Public Const C_FILE_FONT_Output As String = "NameCard_TT_Output.ftf"

    Public Const C_FILE_MENPTRN As String = "MenPtrn.dat"
    ''' <summary>
    ''' The legacy and current OpenType data files have separate names, so both can exist side by
    ''' side.
    ''' </summary>
    Public Const C_FILE_Legacy_OpenType As String = "legacy_opentype.dat"
    Public Const C_FILE_OpenType As String = "opentype.dat"

    Public Const C_FILE_LICENSE_NEW As String = "BizCardPro.dat"

    ''' <summary>
    ''' Paired text file names that differ only in the Omote and Ura prefix.
    ''' </summary>
    Public Const C_FILE_EPSOMOTE As String = "OmoteEps.txt"
    Public Const C_FILE_EPSURA As String = "UraEps.txt"
    ''' <summary>
    ''' Its .bak extension matches C_EXT_BAK.
    ''' </summary>
    Public Const C_FILE_DatabaseBackup As String = "SQLServer.bak"

    Public Const C_FILE_GAIJIIMAGENON As String = "NON.jpg"
    Public Const C_FILE_IMPORTERROR As String = "ImportError.txt"

    ''' <summary>
    ''' Spreadsheet template names include the .xlsx extension and Japanese text, so any path built
    ''' from them must stay Unicode.
    ''' </summary>
    Public Const C_FILE_NOHIN As String = "納品書.xlsx"
    Public Const C_FILE_JURYO As String = "受領書.xlsx"
    Public Const C_FILE_JURYOKakunin As String = "受領書兼確認書.xlsx"

    Public Const C_FILE_SEIKYU As String = "請求書.xlsx"
    Public Const C_FILE_MEISHIKANRI As String = "名刺印刷管理簿.xlsx"
    Public Const C_FILE_SOUHUNOHIN As String = "送付票納品書.xlsx"
    Public Const C_FILE_MEISAI As String = "内訳明細書.xlsx"
    Public Const C_FILE_LABEL As String = "ラベル印刷.xlsx"
    Public Const C_FILE_ORDERSHEET As String = "注文書.xlsx"
    Public Const C_FILE_BoldInfo As String = "boldinfo.csv"
    Public Const C_FILE_MeishiIni As String = "meishi.ini"
    Public Const C_FILE_NameCardIni As String = "NameCard.ini"

    ''' <summary>
    ''' Mail receive log names. The timed form carries the %DATETIME% token before .txt, and that
    ''' token must be replaced to give a usable name.
    ''' </summary>
    Public Const C_FILE_MailRecieve As String = "mail_recieve.txt"
    Public Const C_FILE_MailRecieveTime As String = "mail_recieve_%DATETIME%.txt"
    Public Const C_FILE_AutoCSVImportResultTime As String = "autocsvimport_%DATETIME%.txt"
    Public Const C_FILE_ImageNotExist As String = "ImageNotExist.txt"

    Public Const C_FILE_Lordara_OutputNohin As String = "出力納品リスト.xlsx"
    Public Const C_FILE_Lordara_NohinList As String = "納品一覧表.xlsx"
    Public Const C_FILE_Lordara_Atena As String = "宛名印刷.xlsx"

    ''' <summary>
    ''' Shares its base name with C_FOLDER_PrintInfodat and C_FOLDER_PRINTINFO, which are folder
    ''' names.
    ''' </summary>
    Public Const C_FILE_PrintInfodat As String = "PrintInfo.dat"

    'pbs
    Public Const C_FILE_PBSEnvelop As String = "PBS_発送用封筒.lof"


    ''' <summary>
    ''' The .def definition files are paired by the ExImpItem and ExImpConv prefixes and share the
    ''' HDA suffix.
    ''' </summary>
    Public Const C_FILE_DEF_ExImpItemHDA As String = "ExImpItemHDA.def"
    Public Const C_FILE_DEF_ExImpConvHDA As String = "ExImpConvHDA.def"

    Public Const C_FILE_QuavelinNohinPrint As String = "納品書quavelin.xlsx"
    Public Const C_FILE_QuavelinJyuryoPrint As String = "受領書quavelin.xlsx"

    ' DLLファイル名
    Public Const C_FILE_DLL_Aoki_u As String = "aoki_u.dll"
    Public Const C_FILE_DLL_DllAuto_u As String = "DllAuto_u.dll"
    Public Const C_FILE_DLL_NEpsDLL As String = "NEpsDLL_u.dll"
    Public Const C_FILE_DLL_UtfToPdf As String = "UtfToPdf.dll"
    Public Const C_FILE_DLL_Pdflib As String = "Pdflib.dll"

    'pdfオプション
    Public bPDFOption As Boolean = False
    Public bYubinBarCodeOption As Boolean = False
    Public bLE_Option As Boolean = False
    Public iLE_PrintSleep As Integer = 0
    Public iLE_SamePrint As Integer = 0
    Public sLE_PrintJob As String = ""

    ' XMLファイル名
    Public Const C_FILE_XML_CONFIG As String = "config\BCPConfig.xml"
    Public Const C_FILE_XML_SEARCH As String = "Search.xml"
    Public Const C_FILE_XML_OUTPUT As String = "Output.xml"
    Public Const C_FILE_XML_CSVIMPORT As String = "CSVImport.xml"
    Public Const C_FILE_XML_CODE128 As String = "CODE128.xml"
    Public Const C_FILE_XML_GENKOLIST As String = "GenkoList.xml"
    Public Const C_FILE_XML_WEBIMPORT As String = "WebImport.xml"

    Public Const C_FILE_XML_DefaultPrinter As String = "DefaultPrinter.xml"
    Public Const C_FILE_XML_Lordara As String = "Lordara.xml"

    ' TXTファイル名(特殊用)
    Public Const C_FILE_FONTLIST As String = "FontList.txt"
    Public Const C_FILE_FONTNAMELIST As String = "FontNameList.txt"
    Public Const C_FILE_FONTFilePath As String = "FontFilePath.txt"

    ' ファイル拡張子
    Public Const C_EXT_ALLKIND As String = ".*"
    ''' <summary>
    ''' Extensions include the leading dot, matching what Path.GetExtension returns and allowing
    ''' direct concatenation to a base name. C_EXT_ALLKIND is the any-extension wildcard.
    ''' </summary>
    Public Const C_EXT_BAK As String = ".bak"
    Public Const C_EXT_BMP As String = ".bmp"
    Public Const C_EXT_BWD As String = ".bwd"
    Public Const C_EXT_CSV As String = ".csv"
    Public Const C_EXT_DAT As String = ".dat"
    Public Const C_EXT_DTF As String = ".dtf"
    Public Const C_EXT_FONTRULE As String = ".rle"
    Public Const C_EXT_JTF As String = ".jtf"
    ''' <summary>
    ''' Both spellings of JPEG and of TIFF have their own constants, so a check that accepts either
    ''' spelling needs both.
    ''' </summary>
    Public Const C_EXT_JPG As String = ".jpg"
    Public Const C_EXT_JPEG As String = ".jpeg"

    ''' <summary>
    ''' Upper-case, unlike the others, so whether it matches a lower-case .lof depends on the
    ''' comparison the caller uses.
    ''' </summary>
    Public Const C_EXT_LOF As String = ".LOF"

    Public Const C_EXT_LOG As String = ".log"
    Public Const C_EXT_MAIL As String = ".eml"
    Public Const C_EXT_PDF As String = ".pdf"
    Public Const C_EXT_PNG As String = ".png"
    Public Const C_EXT_TIF As String = ".tif"
    Public Const C_EXT_TIFF As String = ".tiff"
    Public Const C_EXT_TXT As String = ".txt"
    Public Const C_EXT_UTF As String = ".utf"
    Public Const C_EXT_XLSX As String = ".xlsx"
    Public Const C_EXT_ZIP As String = ".zip"

    ' フォルダ
    Public Const C_FOLDER_MAIL As String = "BCPMail\Mail\"
    ''' <summary>
    ''' Folder names are relative and end with a backslash, so a file name can be appended directly.
    ''' </summary>
    Public Const C_FOLDER_ATTACH As String = "BCPMail\Attach\"
    Public Const C_FOLDER_MailImport As String = "BCPMail\MailImport\"
    Public Const C_FOLDER_FTF As String = "ftf\"
    Public Const C_FOLDER_FONT As String = "Font\"
    Public Const C_FOLDER_IMAGE As String = "image\"
    Public Const C_FOLDER_IMAGESENTAKU As String = "sentaku\"
    Public Const C_FOLDER_IMPORTERROR As String = "ImportError\"
    Public Const C_FOLDER_LOG As String = "log\"
    Public Const C_FOLDER_PATTERN As String = "pattern\"
    Public Const C_FOLDER_RULE As String = "rule\"
    Public Const C_FOLDER_SYSTEMDEF As String = "systemdef\"

    ''' <summary>
    ''' Has no trailing backslash, unlike its neighbours, so joining a file name to it needs a
    ''' separator.
    ''' </summary>
    Public Const C_FOLDER_FontType As String = "FontType"

    Public Const C_FOLDER_UTF As String = "utf\"
    Public Const C_FOLDER_WORK As String = "work\"

    Public Const C_FOLDER_Conbine As String = "combine\"

    Public Const C_FOLDER_PRINTINFO As String = "PrintInfo\"
    Public Const C_FOLDER_PrintInfodat As String = "PrintInfodat\"
    Public Const C_FOLDER_PrinterDriverSetting As String = "PrinterDriverSetting\"
    Public Const C_FOLDER_BACK As String = "Back\"

    ' キー文字列
    Public Const C_FOLDER_BasePath As String = "BasePath"
    ''' <summary>
    ''' These are keys, not paths: the values are names such as BasePath, not folder locations.
    ''' </summary>
    Public Const C_FOLDER_BCPInstallPath As String = "BCPInstallPath"
    Public Const C_FOLDER_CurrentPath As String = "CurrentPath"

    ' 文字コード種別
    Public Const C_CharCode_Default As String = "Default"
    ''' <summary>
    ''' Character code labels held as text; Shift-JIS keeps its hyphen.
    ''' </summary>
    Public Const C_CharCode_UTF8 As String = "UTF8"
    Public Const C_CharCode_ShiftJIS As String = "Shift-JIS"

    ' 記号
    Public Const C_SYMBOL_ASTERISK As String = "*"
    Public Const C_SYMBOL_DOT As String = "."
    ''' <summary>
    ''' The doubled quote inside the literal yields one double-quote character.
    ''' C_SYMBOL_DoubleSingleQUT is two apostrophes, the SQL way of writing one apostrophe inside a
    ''' quoted literal.
    ''' </summary>
    Public Const C_SYMBOL_DoubleQuotation As String = """"
    Public Const C_SYMBOL_EQUAL As String = "="
    ''' <summary>
    ''' Both common spellings of the not-equal operator have separate constants.
    ''' </summary>
    Public Const C_SYMBOL_NotEQUAL As String = "!="
    Public Const C_SYMBOL_NotEQUAL2 As String = "<>"
    Public Const C_SYMBOL_INAME As String = "INAME"
    Public Const C_SYMBOL_COMMA As String = ","
    Public Const C_SYMBOL_COLON As String = ":"
    Public Const C_SYMBOL_SEMICOLON As String = ";"
    Public Const C_SYMBOL_PIPE As String = "|"
    ''' <summary>
    ''' The full-width space (U+3000) is distinct from the ASCII space; C_SYMBOL_SPACE and
    ''' C_SYMBOL_HankakuSpace hold the same single space.
    ''' </summary>
    Public Const C_SYMBOL_ZenkakuSpace As String = "　"
    Public Const C_SYMBOL_HankakuSpace As String = " "
    ''' <summary>
    ''' Holds a single backslash, the Windows path separator, which Japanese code-page fonts display
    ''' as a yen sign.
    ''' </summary>
    Public Const C_SYMBOL_YEN As String = "\"
    Public Const C_SYMBOL_UNDERBAR As String = "_"
    Public Const C_SYMBOL_HYPHEN As String = "-"
    Public Const C_SYMBOL_DoubleSingleQUT As String = "''"
    Public Const C_SYMBOL_SingleQUT As String = "'"
    Public Const C_SYMBOL_SPACE As String = " "
    Public Const C_SYMBOL_MoreThanOrEqual As String = ">="
    Public Const C_SYMBOL_LessThanOrEqual As String = "<="
    Public Const C_SYMBOL_MoreThan As String = ">"
    Public Const C_SYMBOL_LessThan As String = "<"
    Public Const C_SYMBOL_LIKE As String = "like"
    Public Const C_SYMBOL_NotLike As String = "Not like"
    ''' <summary>
    ''' Not SQL syntax but a value distinct from C_SYMBOL_LIKE. C_SYMBOL_PERCENT is the SQL LIKE
    ''' wildcard.
    ''' </summary>
    Public Const C_SYMBOL_LIKE_NotAddPercent As String = "likeNotPercent"
    Public Const C_SYMBOL_SLASH As String = "/"
    Public Const C_SYMBOL_PERCENT As String = "%"

    ' CSV出力定義ID
    Public Const C_CSVEXPORTDEF_PRINTHISTORY As Integer = 1 ' 印刷履歴
    ''' <summary>
    ''' IDs run 1 to 6, then 10, 20, 30, 40 and 41, so a new ID must avoid all of these.
    ''' </summary>
    Public Const C_CSVEXPORTDEF_MEISHIWEB As Integer = 2
    Public Const C_CSVEXPORTDEF_MEISHINORMAL As Integer = 3
    Public Const C_CSVEXPORTDEF_MEISHIPASPO As Integer = 4
    Public Const C_CSVEXPORTDEF_GAIJI As Integer = 5
    Public Const C_CSVEXPORTDEF_MEISHIWEB1Row As Integer = 6
    Public Const C_CSVEXPORTDEF_MEISAI As Integer = 10
    Public Const C_CSVEXPORTDEF_LORDARA As Integer = 20
    Public Const C_CSVEXPORTDEF_SeikyuLorsara As Integer = 30
    Public Const C_CSVEXPORTDEF_PRINTHISTORY_Shukei As Integer = 40
    Public Const C_CSVEXPORTDEF_PRINTHISTORY_ShukeiCost As Integer = 41

    ' 項目変換種別（GetColumnConvertName の iType = 一覧の ViewListType）。受注単位の一覧は印刷面を片面／両面で表示する
    Public Const C_DEF_EXPORTTYPE_VIEWER As Integer = 1     ' 原稿一覧（ViewListType.GenkoMain）
    Public Const C_DEF_EXPORTTYPE_HASOEXCEL As Integer = 2  ' 印刷履歴（ViewListType.PrintRireki）
    Public Const C_DEF_EXPORTTYPE_NENGA As Integer = 30     ' 簡易原稿一覧（ViewListType.GenkoMain_Easy）
    Public Const C_DEF_EXPORT_JTF As Integer = 31           ' 案件集計一覧（ViewListType.GenkoMain_Associa）
    Public Const C_DEF_PRINT As Integer = 100               ' 印刷のジョブ名（ViewListType.JobName）
    ' 印刷面：表面
    Public Const C_DEF_OMOTE As String = "0"

    ' FontRule
    Public Const C_FONTRULE_MAX As Integer = 100
    Public Const C_Gaiji_Input_Max As Integer = 10

    ' ロックの種類
    Public Const C_LOCK_EDIT As Integer = 0
    Public Const C_LOCK_PRINT As Integer = 1

    ' 印刷管理簿名称
    Public Const C_VIEW_Boldinfo As String = "boldinfo"

    ''' <summary>
    ''' Held as the text "1", not the Integer 1, so it equals only a setting string of exactly "1".
    ''' </summary>
    Public Const C_CONFIG_ON As String = "1"

    Public Const C_AutoRecv_Interval As Integer = 0
    Public Const C_AutoRecv_time As Integer = 1 'AutoRecvの時間
    Public Const C_AutoRecv_DiffTime As Integer = 30 '保持するログの日数
    Public Const C_DATAGRIDVIEW_SORT_NUM As String = "NumSort"

    ''' <summary>
    ''' In these ruby templates, Center and EachCenter wrap the shared %Width% token in braces and
    ''' brackets, and that token must be replaced by a width value. EachTop and Mono have no token.
    ''' </summary>
    Public Const C_RubiType_Center As String = "{%Width%}"
    Public Const C_RubiType_EachCenter As String = "[%Width%]"
    Public Const C_RubiType_EachTop As String = "<>"
    Public Const C_RubiType_Mono As String = "@\"
    Public Const C_RubiType_Width As String = "%Width%"

    ''' <summary>
    ''' Conversion modes 0 to 3, with 0 meaning no conversion.
    ''' </summary>
    Public Const C_StringConv_Non As Integer = 0
    Public Const C_StringConv_Kanji As Integer = 1
    Public Const C_StringConv_Num As Integer = 2
    Public Const C_StringConv_KanjiNotYubin As Integer = 3

    ''' <summary>
    ''' The code values do not all follow the digits in the constant names: C_MENTSUKE_06 is 6A,
    ''' C_MENTSUKE_08 is 8A and C_MENTSUKE_10 is A4. NON and ONE are words rather than numbers.
    ''' </summary>
    Public Const C_MENTSUKE_NON As String = "NON"
    Public Const C_MENTSUKE_ONE As String = "ONE"
    Public Const C_MENTSUKE_02 As String = "02"
    Public Const C_MENTSUKE_04 As String = "04"
    Public Const C_MENTSUKE_06 As String = "6A"
    Public Const C_MENTSUKE_08 As String = "8A"
    Public Const C_MENTSUKE_10 As String = "A4"
    Public Const C_MENTSUKE_12 As String = "12"
    Public Const C_MENTSUKE_15 As String = "15"
    Public Const C_MENTSUKE_16 As String = "16"
    Public Const C_MENTSUKE_20 As String = "20"
    Public Const C_MENTSUKE_21 As String = "21"
    Public Const C_MENTSUKE_70 As String = "70"

    Public Const C_MENTSUKE_PBSEnvelop As String = "EPOCH_ATENAFUTO"

    ''' <summary>
    ''' Each search screen reuses the text values 1 and 2, so a value alone does not identify which
    ''' screen's mode it is.
    ''' </summary>
    Public Const C_GenkoSearchEasy_EasyOnly As String = "1"
    Public Const C_GenkoSearchEasy_NormalOnly As String = "2"
    Public Const C_GenkoSearch_NormalOnly As String = "1"
    Public Const C_GenkoSearch_AdvanceOnly As String = "2"
    Public Const C_PrintHistorySearch_NormalOnly As String = "1"
    Public Const C_PrintHistorySearch_AdvanceOnly As String = "2"
    Public Const C_PatternSearch_NormalOnly As String = "1"
    Public Const C_PatternSearch_AdvanceOnly As String = "2"

    ''' <summary>
    ''' Element names. GenkoSearch and its suffixed variants, including the AutoVerification one,
    ''' are distinct strings.
    ''' </summary>
    Public Const C_SEARCH_ROOT As String = "Search"
    Public Const C_SEARCH_GENKOSEARCH As String = "GenkoSearch"
    Public Const C_SEARCH_PRINTHISTORY As String = "PrintHistory"
    Public Const C_SEARCH_PATTERN As String = "Pattern"
    Public Const C_SEARCH_PATTERN_NORMAL As String = "Pattern_Normal"
    Public Const C_SEARCH_FONTRULE As String = "FontRule"
    Public Const C_SEARCH_GENKOSEARCH_LORDARA As String = "GenkoSearch_Lordara"
    Public Const C_SEARCH_GENKOSEARCH_EASY As String = "GenkoSearch_Easy"
    Public Const C_SEARCH_GENKOSEARCH_NORMAL As String = "GenkoSearch_Normal"

    Public Const C_SEARCH_GENKOSEARCH_AUTOVERIFICATION As String = "GenkoSearch_AutoVerification"

    Public Const C_SEARCH_GAIJI As String = "Gaiji"

    ''' <summary>
    ''' Config element names. The InitFolder child names line up one-to-one with the C_FILETYPE
    ''' codes above.
    ''' </summary>
    Public Const C_CONFIG_ROOT As String = "Config"
    Public Const C_CONFIG_SETTING As String = "Setting"
    Public Const C_CONFIG_COLOR As String = "Color"
    Public Const C_CONFIG_INITFOLDER As String = "InitFolder"
    Public Const C_CONFIG_INITFOLDER_IMAGE As String = "Image"
    Public Const C_CONFIG_INITFOLDER_CSV As String = "CSV"
    Public Const C_CONFIG_INITFOLDER_BWDCSVZIP As String = "BwdCsvZip"
    Public Const C_CONFIG_INITFOLDER_PATTERN As String = "Pattern"
    Public Const C_CONFIG_INITFOLDER_BACKUP As String = "Backup"
    Public Const C_CONFIG_INITFOLDER_DAT As String = "Dat"
    Public Const C_CONFIG_INITFOLDER_BWD As String = "Bwd"

    Public Const C_OUTPUT_ROOT As String = "Output"
    Public Const C_OUTPUT_PRINT As String = "Print"

    Public Const C_CSVIMPORT_ROOT As String = "CSVImport"
    Public Const C_CSVIMPORT_IMPORTSETTING As String = "ImportSetting"

    Public Const C_WEBIMPORT_ROOT As String = "WEBImport"
    ''' <summary>
    ''' CSVImport and WEBImport both use ImportSetting as their child name, and Setting is shared by
    ''' Config, DefaultPrinter and the Lordara block.
    ''' </summary>
    Public Const C_WEBIMPORT_IMPORTSETTING As String = "ImportSetting"

    Public Const C_SEARCH_PRESET_NAME As String = "PresetName"
    Public Const C_SEARCH_PRESET_WHERE As String = "PresetWhere"
    Public Const C_SEARCH_PRESET_SORT As String = "PresetSort"
    Public Const C_SEARCH_PRESET_DGVWHERE As String = "PresetDgvWhere"
    Public Const C_SEARCH_PRESET_DGVSORT As String = "PresetDgvSort"

    Public Const C_DefaultPrinter_ROOT As String = "DefaultPrinter"
    Public Const C_DefaultPrinter_SETTING As String = "Setting"

    ''' <summary>
    ''' Same root text as C_CSVIMPORT_ROOT.
    ''' </summary>
    Public Const C_LORDARA_CSVIMPORT_ROOT As String = "CSVImport"
    Public Const C_LORDARA_CSVIMPORT_SETTING As String = "Setting"
    Public Const C_LORDARA_CSVIMPORT_ImportPath As String = "ImportPath"

    Public Const C_GenkoList_PRESET As String = "GenkoListPreset"

    ' データタイプ文字列
    Public Const C_DATATYPE_BOOLEAN As String = "System.Boolean"
    ''' <summary>
    ''' Values equal Type.FullName for the matching .NET types; for example,
    ''' GetType(Integer).FullName gives System.Int32.
    ''' </summary>
    Public Const C_DATATYPE_INT16 As String = "System.Int16"
    Public Const C_DATATYPE_INT32 As String = "System.Int32"
    Public Const C_DATATYPE_INT64 As String = "System.Int64"
    Public Const C_DATATYPE_STRING As String = "System.String"
    Public Const C_DATATYPE_DATETIME As String = "System.DateTime"
    Public Const C_DATATYPE_DECIMAL As String = "System.Decimal"

    ''' <summary>
    ''' These printui.dll commands run through rundll32: /e opens printing preferences, /Ss stores
    ''' printer settings to a file and /Sr restores them. The %Printer% and %FileName% tokens must
    ''' be replaced before running, and each doubled quote in a literal produces one quote character
    ''' in the resulting text.
    ''' </summary>
    Public Const SetPrinterProperty As String = "rundll32.exe printui.dll, PrintUIEntry /e /n \""%Printer%\"""
    Public Const SavePrinterProperty As String = "rundll32.exe printui.dll, PrintUIEntry /Ss /n \""%Printer%\"" /a \""%FileName%\"""
    Public Const RestorePrinterProperty As String = "rundll32.exe printui.dll, PrintUIEntry /Sr /n \""%Printer%\"" /a \""%FileName%\"""

#End Region

End Module
