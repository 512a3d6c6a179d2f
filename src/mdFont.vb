''' <summary>
''' フォント関連（フォントテーブル ft2、Windowsフォント、フォントファイルのパス）
''' </summary>
Module mdFont

    ''' <summary>フォントテーブル（NameCard_TT.ftf）</summary>
    Public ft2 As New DTCTBL2.FontTbl

    ''' <summary>フォントのインストール先（レジストリ）</summary>
    Public Enum InstallMode
        ''' <summary>
        ''' Picks the registry hive that gf_GetRegistryFontInfo opens. LocalMachine reads
        ''' HKEY_LOCAL_MACHINE, and any other value reads HKEY_CURRENT_USER. gs_GetFontPath checks
        ''' the LocalMachine map before the CurrentUser one.
        ''' </summary>
        LocalMachine
        CurrentUser
    End Enum

    'フォント一覧のレジストリキー（ConfigKeys.Font_Registry 未設定時）
    Private Const C_FONT_REGISTRY As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts"

    ''' <summary>
    ''' フォントテーブルを開く（ft2に読込む）
    ''' </summary>
    Public Function FontTableOpen(ByVal sFtfPath As String) As Boolean
        ' Loads the module-wide table ft2 in the configured encoding. SaveFontItem, gs_GetFontPath
        ' and AddFontPath all read ft2, so this must run before them. The Boolean result is both
        ' returned and logged.
        FontTableOpen = ft2.Open(sFtfPath, lf_GetEncoding())
        clsLog.info("フォントテーブル読込：" & sFtfPath & "　結果：" & FontTableOpen)
    End Function

    ''' <summary>
    ''' フォントテーブルの項目を登録・更新し、NameCard_TT.ftf に保存する
    ''' </summary>
    ''' <param name="t">入力：フォント情報</param>
    ''' <param name="iFontType">入力：0:和文 1:欧文 2:数字 -1:組み合わせ</param>
    ''' <param name="bUpdate">入力：True:更新 False:新規</param>
    ''' <returns>1:正常 0:異常（新規でIDが登録済、または同じ名称が別のIDで登録済）</returns>
    Public Function SaveFontItem(ByRef t As DTCTBL2.FontTbl.tFontTbl, ByVal iFontType As Integer, ByVal bUpdate As Boolean) As Integer
        Dim tItem As New DTCTBL2.FontTbl.tFontTbl

        '名称の重複は不可
        For lID As Long = 0 To ft2.GetFontMaxNo(iFontType)
            If t.sName <> "" AndAlso lID <> t.lID AndAlso ft2.GetFontItem(iFontType, lID, tItem) = 1 AndAlso tItem.sName = t.sName Then
                clsLog.info("フォント登録　名称重複：" & t.sName)
                Return 0
            End If
        Next

        ' A result of 0 is logged as an ID clash. According to the returns note, this is a new
        ' item whose ID is already registered.
        If ft2.SetFontItem(iFontType, t, bUpdate) = 0 Then
            clsLog.info("フォント登録　ID重複：" & t.lID)
            Return 0
        End If
        ' The whole table is written to the font file only after both checks pass. A failed save
        ' returns 0 without a log entry, although ft2 in memory already holds the new item.
        If Not ft2.Save(gf_FileFolder_Get(C_FILE_FONT, True), lf_GetEncoding()) Then Return 0

        Return 1
    End Function

    ''' <summary>
    ''' フォント一覧ファイル（FontList.txt / FontFilePath.txt）の読込
    ''' 1行 = 列番号 → 値（タブ区切り、タブがなければカンマ区切り）
    ''' </summary>
    Public Sub FontListRead(ByVal sFile As String, ByRef lst As List(Of Dictionary(Of Integer, String)))
        Dim lstRead As New List(Of String)
        Dim dic As Dictionary(Of Integer, String)
        Dim sItem() As String

        ' lst is replaced before any check. A missing or unreadable file therefore leaves the
        ' caller an empty list, never Nothing or rows from an earlier read.
        lst = New List(Of Dictionary(Of Integer, String))
        If Not IO.File.Exists(sFile) Then Exit Sub
        If Not gf_TextFile_Open(sFile, lstRead, gf_Config_Get(ConfigKeys.CharCode)) Then Exit Sub

        For Each sLine As String In lstRead
            ' Blank lines are skipped, so every dictionary added has at least key 0.
            ' gs_GetFontPath reads dic(0) without checking for it.
            If sLine.Trim = "" Then Continue For
            ' The separator is chosen per line. A line containing a tab splits only on tabs;
            ' otherwise it splits on commas. Example: "Font A, Font A Out" gives {0:"Font A",
            ' 1:"Font A Out"} after each field is trimmed.
            sItem = sLine.Split(IIf(sLine.Contains(vbTab), vbTab, ","))
            dic = New Dictionary(Of Integer, String)
            For i As Integer = 0 To sItem.Length - 1
                dic.Add(i, sItem(i).Trim)
            Next
            lst.Add(dic)
        Next
    End Sub

    ''' <summary>
    ''' レジストリからインストール済フォントを取得（フォント名 → フォントファイル）
    ''' 値の名前「MS Gothic &amp; MS PGothic (TrueType)」は「&amp;」で分けて各フォント名に同じファイルを割り当てる
    ''' </summary>
    Public Function gf_GetRegistryFontInfo(ByVal eMode As InstallMode) As Dictionary(Of String, String)
        Dim dic As New Dictionary(Of String, String)
        Dim sKey As String = gf_Config_Get(ConfigKeys.Font_Registry)
        Dim rKey As Microsoft.Win32.RegistryKey = Nothing
        Dim sName As String

        ' An empty configuration value falls back to the standard Windows fonts key.
        If sKey = "" Then sKey = C_FONT_REGISTRY
        Try
            If eMode = InstallMode.LocalMachine Then
                rKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sKey, False)
            Else
                rKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKey, False)
            End If
            ' A key that does not exist yields an empty dictionary, not an error.
            If rKey Is Nothing Then Return dic

            For Each sValueName As String In rKey.GetValueNames()
                ' Strips a trailing parenthesised suffix with its surrounding spaces. Example: the
                ' value name "A & B (TrueType)" becomes "A & B". The split below then maps both
                ' "A" and "B" to the same file.
                sName = System.Text.RegularExpressions.Regex.Replace(sValueName, "\s*\([^)]*\)\s*$", "")
                For Each sFont As String In sName.Split("&"c)
                    ' Names are trimmed, and the first value naming a font wins; later values
                    ' naming the same font are ignored.
                    If sFont.Trim <> "" And Not dic.ContainsKey(sFont.Trim) Then dic.Add(sFont.Trim, CStr(rKey.GetValue(sValueName)))
                Next
            Next
            rKey.Close()
        Catch ex As Exception
            ' On any exception the error is logged, and the entries gathered up to that point are
            ' still returned.
            clsLog.Err("フォントレジストリ取得エラー：" & ex.Message)
        End Try

        Return dic
    End Function

    ''' <summary>
    ''' Windowsフォントのフォントファイルのパスと出力（PDF）フォント名を取得
    ''' 出力フォント名：FontList.txt（フォント名, 出力フォント名）、なければフォント名
    ''' パス：レジストリ（ローカルマシン → カレントユーザー）、なければ FontFilePath.txt（フォント名, パス）、
    ''' なければフォントテーブルに登録済の同じフォントの値
    ''' </summary>
    Public Sub gs_GetFontPath(ByVal sWinFont As String,
                              ByRef lstFontList As List(Of Dictionary(Of Integer, String)),
                              ByRef lstFontFilePath As List(Of Dictionary(Of Integer, String)),
                              ByRef dicLM As Dictionary(Of String, String),
                              ByRef dicCU As Dictionary(Of String, String),
                              ByRef sFontPath As String, ByRef sOutFont As String,
                              ByVal iFontID As Integer, ByVal iMasterNo As Integer)
        ' The attribute suffix is removed so that, for example, "Font A bu" is looked up as "Font
        ' A" in every source.
        Dim sFont As String = gf_Remove_FontAttribute(sWinFont).Trim
        Dim sFolder As String
        Dim tItem As New DTCTBL2.FontTbl.tFontTbl

        ' Both outputs are cleared first, so values from an earlier call never carry over.
        ' AddFontPath passes the same variables for every item. An empty font name returns with
        ' both outputs empty.
        sFontPath = ""
        sOutFont = ""
        If sFont = "" Then Exit Sub

        '出力フォント名
        For Each dic As Dictionary(Of Integer, String) In lstFontList
            ' The first row whose column 0 matches and that has at least two columns wins. A
            ' one-column row is ignored.
            If dic(0) = sFont And dic.Count > 1 Then sOutFont = dic(1) : Exit For
        Next

        'フォントファイル
        If dicLM.ContainsKey(sFont) Then
            sFontPath = dicLM(sFont)
        ElseIf dicCU.ContainsKey(sFont) Then
            sFontPath = dicCU(sFont)
        Else
            For Each dic As Dictionary(Of Integer, String) In lstFontFilePath
                If dic(0) = sFont And dic.Count > 1 Then sFontPath = dic(1) : Exit For
            Next
        End If
        'ファイル名のみの場合はフォントフォルダ
        If sFontPath <> "" AndAlso Not IO.Path.IsPathRooted(sFontPath) Then
            sFolder = gf_Config_Get(ConfigKeys.Font_Folder)
            If sFolder = "" Then sFolder = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
            sFontPath = IO.Path.Combine(sFolder, sFontPath)
        End If

        '見つからない場合は登録済の値
        If ft2.GetFontItem(iMasterNo, iFontID, tItem) = 1 AndAlso gf_Remove_FontAttribute(tItem.sWinFont).Trim = sFont Then
            If sFontPath = "" Then sFontPath = tItem.sRsv
            If sOutFont = "" Then sOutFont = tItem.sOutFont
        End If
        ' The final fallback makes the output font name the Windows font name itself.
        If sOutFont = "" Then sOutFont = sFont
    End Sub

    ''' <summary>
    ''' インストール済フォント名の一覧
    ''' </summary>
    ''' <returns>フォント数（エラー時 -1）</returns>
    Public Function gf_Font_GetFontList(ByRef arFonts() As String) As Integer
        Try
            Using ifc As New System.Drawing.Text.InstalledFontCollection
                ' The collection is disposed by Using after the family names are copied into the
                ' array.
                arFonts = ifc.Families.Select(Function(f) f.Name).ToArray()
            End Using
            Return arFonts.Length
        Catch ex As Exception
            clsLog.Err("フォント一覧取得エラー：" & ex.Message)
            ' On failure the array is set empty and -1 is returned, so callers can tell an error
            ' apart from zero installed fonts.
            arFonts = New String() {}
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' フォントテーブル（ft2）のうちフォントパス未設定の項目にパスを設定して保存する
    ''' </summary>
    Public Sub AddFontPath()
        Dim lstFontList As New List(Of Dictionary(Of Integer, String))
        Dim lstFontFilePath As New List(Of Dictionary(Of Integer, String))
        ' Both registry maps and both list files are read once and reused for every item in all
        ' three tables.
        Dim dicLM As Dictionary(Of String, String) = gf_GetRegistryFontInfo(InstallMode.LocalMachine)
        Dim dicCU As Dictionary(Of String, String) = gf_GetRegistryFontInfo(InstallMode.CurrentUser)
        Dim sFontPath As String = ""
        Dim sOutFont As String = ""

        FontListRead(gf_FileFolder_Get("FontList.txt", False), lstFontList)
        FontListRead(gf_FileFolder_Get("FontFilePath.txt", False), lstFontFilePath)

        ' iTable values 0, 1 and 2 select gtFontTblJ, gtFontTblE and gtFontTblN. The same number
        ' is passed as the font type to gs_GetFontPath and SetFontItem, matching SaveFontItem's 0
        ' Japanese, 1 Western and 2 numeral.
        For iTable As Integer = 0 To 2
            For Each t As DTCTBL2.FontTbl.tFontTbl In {ft2.gtFontTblJ, ft2.gtFontTblE, ft2.gtFontTblN}(iTable)
                ' Only items with an empty path (sRsv) and a non-empty Windows font name are
                ' processed. Items that already have a path keep it.
                If t.sRsv = "" And t.sWinFont <> "" Then
                    gs_GetFontPath(t.sWinFont, lstFontList, lstFontFilePath, dicLM, dicCU, sFontPath, sOutFont, t.lID, iTable)
                    ' When no source has the font, sRsv is set to "" again, so the item is retried
                    ' on the next run. An output name that is already set is kept.
                    t.sRsv = sFontPath
                    If t.sOutFont = "" Then t.sOutFont = sOutFont
                    ' The changed item is stored back into ft2 in update mode, matched by its ID.
                    ft2.SetFontItem(iTable, t, True)
                End If
            Next
        Next

        ' The file is saved once, after all three tables have been processed.
        ft2.Save(gf_FileFolder_Get(C_FILE_FONT, True), lf_GetEncoding())
    End Sub

    ''' <summary>
    ''' フォント名から属性（半角スペース + i/b/u、例「ＭＳ 明朝 bu」）を取り除く
    ''' </summary>
    Public Function gf_Remove_FontAttribute(ByVal sText As String) As String
        ' Removes one space followed by a final word made only of i, b and u, in that order, each
        ' optional but at least one present. Examples: "X bu" and "X i" become "X". "X ub" and "X
        ' bold" are unchanged.
        Return System.Text.RegularExpressions.Regex.Replace(sText, " (?=[ibu]+$)i?b?u?$", "")
    End Function

    ''' <summary>
    ''' 出力用フォントテーブル（NameCard_TT_Output.ftf）の作成
    ''' 出力（PDF）フォント名が設定されている項目は Windowsフォント名を出力フォント名に置き換える
    ''' </summary>
    Public Sub Set_NameCardTT_Output()
        Dim ftOut As New DTCTBL2.FontTbl
        Dim sOutFile As String = gf_FileFolder_Get(C_FILE_FONT_Output, False)

        ' Reads the saved font file into a separate FontTbl, so ft2 in memory is left unchanged.
        ftOut.Open(gf_FileFolder_Get(C_FILE_FONT, False), lf_GetEncoding())
        For iTable As Integer = 0 To 2
            For Each t As DTCTBL2.FontTbl.tFontTbl In {ftOut.gtFontTblJ, ftOut.gtFontTblE, ftOut.gtFontTblN}(iTable)
                ' Only items whose output name is set and differs from the Windows name are
                ' rewritten. All other items are saved as read.
                If t.sOutFont <> "" And t.sOutFont <> t.sWinFont Then
                    t.sWinFont = t.sOutFont
                    ftOut.SetFontItem(iTable, t, True)
                End If
            Next
        Next
        ' A failed save is only logged as an error; the caller receives no result.
        If Not ftOut.Save(sOutFile, lf_GetEncoding()) Then
            clsLog.Err("出力用フォントテーブル作成エラー：" & sOutFile)
        End If
    End Sub

    ''' <summary>
    ''' フォントテーブルの文字コード（System.CharCode）
    ''' </summary>
    Private Function lf_GetEncoding() As System.Text.Encoding
        ' The setting is compared exactly. "Shift-JIS" gives code page 932, "UTF8" gives UTF-8
        ' without a byte order mark, and anything else, including empty, gives Encoding.Default.
        ' Open and Save both call this function, so the table is read and written in the same
        ' encoding.
        Select Case gf_Config_Get(ConfigKeys.CharCode)
            Case "Shift-JIS" : Return System.Text.Encoding.GetEncoding(932)
            Case "UTF8" : Return New System.Text.UTF8Encoding(False)
            Case Else : Return System.Text.Encoding.Default
        End Select
    End Function

End Module
