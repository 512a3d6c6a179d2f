' Provides the application's file-system helpers: reading and writing text in a chosen encoding,
' listing folders with an optional progress bar, Windows Forms save, open and folder dialogs,
' copying, moving, renaming and deleting files and folders, and extracting .bwd entries from zip
' archives. The text, copy, move, delete and folder-creation helpers catch exceptions, log them
' through clsLog and return a Boolean, so callers must check the result. gf_Folder_Copy,
' gf_File_GetSize, gf_File_GetFolderAllFile and gf_Zip_Extract let exceptions reach the caller.
' Larger routines are built from the small ones: moving a file into a subfolder runs
' gf_Folder_Create, then gf_File_Copy, then gf_File_Delete. Clearing a folder lists it with
' gf_File_GetFolderAllFile and deletes each entry, and folder copying records per-file failures
' with gf_TextFile_Save. Configuration is read through gf_Config_Get and gf_FileFolder_Get, and
' the file-select dialog writes the chosen folder back to the configuration.
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Module mdFile

    ''' <summary>
    ''' テキストファイルの読込
    ''' </summary>
    ''' <param name="sFileName">入力：ファイル名</param>
    ''' <param name="lstRead">出力：読み込んだデータを格納後リストを返す</param>
    ''' <param name="sEncodeType">入力：文字コード</param>
    ''' <returns>
    ''' True:成功
    ''' False:失敗
    ''' </returns>
    Public Function gf_TextFile_Open( _
        ByVal sFileName As String _
        , ByRef lstRead As List(Of String) _
        , Optional ByVal sEncodeType As String = "Default" _
    ) As Boolean
        ' The result starts as False and becomes True only after the whole file has been read, so
        ' any exception leaves it False.
        gf_TextFile_Open = False
        Try
            '初期化
            lstRead = New List(Of String)()
            ' lstRead is replaced with a fresh list before reading, so a failure partway through
            ' leaves the caller holding only the lines read up to that point.
            lstRead.Clear()
            Dim sValue As String
            ' An unrecognized sEncodeType keeps this UTF-8 fallback. "Default" is the system ANSI
            ' code page, and 932 is the Shift-JIS code page. StreamReader still detects a byte
            ' order mark at the start of the file by default, so UTF-8 files with and without a
            ' BOM read the same.
            Dim enc As Encoding = Encoding.UTF8
            Select Case sEncodeType
                Case "Default" : enc = Encoding.Default
                Case "UTF8" : enc = New UTF8Encoding(False)
                Case "Shift-JIS" : enc = Encoding.GetEncoding(932)
            End Select
            Using sr As StreamReader = New StreamReader(sFileName, enc)
                ' Peek returns -1 at end of stream, which ends the loop; an empty file gives an
                ' empty list and a True result.
                Do While sr.Peek() >= 0
                    sValue = sr.ReadLine()
                    lstRead.Add(sValue)
                Loop
            End Using
        Catch ex As Exception
            ' The message and Err.Number are logged, and leaving the function here returns the
            ' initial False.
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
            Exit Function
        End Try
        gf_TextFile_Open = True
    End Function

    ''' <summary>
    ''' テキストファイルへの書き込み
    ''' </summary>
    ''' <param name="sFileName">入力：ファイル名</param>
    ''' <param name="lstWrite">入力：書き込むテキストデータ</param>
    ''' <param name="bAppend">
    ''' 入力：追記モード
    ''' True:追記
    ''' False:上書き
    ''' </param>
    ''' <param name="sEncodeType">入力：文字コード</param>
    ''' <param name="bBOM">入力：BOM(Byte Order Mark)付加</param>
    ''' <returns>
    ''' True:成功
    ''' False:失敗
    ''' </returns>
    Public Function gf_TextFile_Save( _
        ByVal sFileName As String _
        , ByRef lstWrite As List(Of String) _
        , ByVal bAppend As Boolean _
        , Optional ByVal sEncodeType As String = "Default" _
        , Optional ByVal bBOM As Boolean = False _
    ) As Boolean
        gf_TextFile_Save = False
        'エンコードタイプ設定
        Dim enc As Encoding = Encoding.UTF8
        ' For "UTF8", bBOM chooses between Encoding.UTF8, which writes a byte order mark, and a
        ' UTF8Encoding without one. bBOM has no effect on the other types, and an unrecognized
        ' type falls back to Encoding.UTF8, which writes a BOM whatever bBOM says.
        Select Case sEncodeType
            Case "Default" : enc = Encoding.Default
            Case "UTF8" : If bBOM Then enc = Encoding.UTF8 Else enc = New UTF8Encoding(False)
            Case "Shift-JIS" : enc = Encoding.GetEncoding(932)
        End Select
        Try
            ' With bAppend False the file is created or truncated; with True the lines are added
            ' at its end. WriteLine ends every entry with a newline, including the last one.
            Using wr As StreamWriter = New StreamWriter(sFileName, bAppend, enc)
                For index As Integer = 0 To lstWrite.Count - 1
                    wr.WriteLine(lstWrite(index))
                Next
            End Using
        Catch ex As Exception
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
            ' Jumping past the success assignment leaves the result False.
            GoTo END_FUNCTION
        End Try
        '成功
        gf_TextFile_Save = True
END_FUNCTION:
    End Function

    ''' <summary>
    ''' テキストファイルへの書き込み
    ''' </summary>
    ''' <param name="sFileName">入力：ファイル名</param>
    ''' <param name="sWrite">入力：書き込むテキストデータ</param>
    ''' <param name="bAppend">
    ''' 入力：追記モード
    ''' True:追記
    ''' False:上書き
    ''' </param>
    ''' <param name="sEncodeType">入力：文字コード</param>
    ''' <param name="bBOM">入力：BOM(Byte Order Mark)付加</param>
    ''' <returns>
    ''' True:成功
    ''' False:失敗
    ''' </returns>
    Public Function gf_TextFile_Save( _
        ByVal sFileName As String _
        , ByVal sWrite As String _
        , ByVal bAppend As Boolean _
        , Optional ByVal sEncodeType As String = "Default" _
        , Optional ByVal bBOM As Boolean = False _
    ) As Boolean
        gf_TextFile_Save = False
        'エンコードタイプ設定
        Dim enc As Encoding = Encoding.UTF8
        ' The encoding is chosen the same way as in the list overload, including the UTF-8
        ' fallback with a BOM for unrecognized types.
        Select Case sEncodeType
            Case "Default" : enc = Encoding.Default
            Case "UTF8" : If bBOM Then enc = Encoding.UTF8 Else enc = New UTF8Encoding(False)
            Case "Shift-JIS" : enc = Encoding.GetEncoding(932)
        End Select
        Try
            Using wr As StreamWriter = New StreamWriter(sFileName, bAppend, enc)
                ' Write adds no line terminator, so successive appends run together unless the
                ' caller includes newlines in sWrite.
                wr.Write(sWrite)
            End Using
        Catch ex As Exception
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
            GoTo END_FUNCTION
        End Try
        '成功
        gf_TextFile_Save = True
END_FUNCTION:
    End Function

    ''' <summary>
    ''' 指定フォルダ内の全ファイルを取得し返す
    ''' </summary>
    ''' <param name="sFolder">
    ''' 入力:取得するフォルダのフルパス
    ''' </param>
    ''' <param name="sFileType">
    ''' 入力:ファイルタイプ(.csv、.txt、*.*)
    ''' </param>
    ''' <param name="bGetFullPath">
    ''' 入力:取得するファイルのパス返却タイプ
    ''' True：フルパス名を返す
    ''' False：ファイル名のみ返す
    ''' </param>
    ''' <param name="bSubFolderSearch">
    ''' 入力:取得するファイルのパス返却タイプ
    ''' True：サブフォルダの検索を行う
    ''' False：サブフォルダの検索を行わない
    ''' </param>
    ''' <param name="bProgress">
    ''' 入力:取得するファイルのパス返却タイプ
    ''' True：サブフォルダの検索を行う
    ''' False：サブフォルダの検索を行わない
    ''' </param>
    ''' <param name="pgProgress">
    ''' 入力:取得するファイルのパス返却タイプ
    ''' True：サブフォルダの検索を行う
    ''' False：サブフォルダの検索を行わない
    ''' </param>
    ''' <returns>取得したファイルパスをリストで返す</returns>
    Public Function gf_File_GetFolderAllFile( _
        ByVal sFolder As String _
        , ByVal sFileType As String _
        , Optional ByVal bGetFullPath As Boolean = True _
        , Optional ByVal bSubFolderSearch As Boolean = False _
        , Optional ByVal bProgress As Boolean = False _
        ,  Optional ByVal pgProgress As ProgressBar = Nothing _
    ) As List(Of String)

        Dim lstResult As New List(Of String)
        Dim lstFileType As New List(Of String)
        Dim arFileType() As String
        Dim i As Integer
        ' The type has just been prefixed with "*", so ".csv" becomes the search pattern "*.csv"
        ' and ".*" becomes "*.*".
        Dim iProgressCount As Integer

        'ファイル検索文字設定
        sFileType = "*" & sFileType

        'フォルダ存在チェック
        If System.IO.Directory.Exists(sFolder) Then
            'DirectoryInfoオブジェクトの作成
            Dim di As New System.IO.DirectoryInfo(sFolder)
            'ファイルタイプの数分の検索を行う
            '複数の場合はセミコロンで格納されている想定
            If sFileType.IndexOf(";") > 0 Then
                ' Because the string now starts with "*", any semicolon gives IndexOf a result
                ' above zero. Each piece gets another "*", so ".csv;.txt" yields the patterns
                ' "**.csv" and "*.txt".
                arFileType = sFileType.Split(";")
                For i = 0 To arFileType.Count - 1
                    lstFileType.Add("*" & arFileType(i))
                Next
            Else
                lstFileType.Add(sFileType)
            End If
            'ファイルタイプ数分の検索を行う
            For ii As Integer = 0 To lstFileType.Count - 1
                ' Each pattern is searched separately and its matches appended, so a file matching
                ' two patterns is listed twice. bSubFolderSearch selects AllDirectories to include
                ' every nested folder.
                Dim aryFI As IO.FileInfo() = di.GetFiles(lstFileType(ii), IIf(bSubFolderSearch, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
                iProgressCount = 0
                ' The bar is reset for each pattern and its Maximum is that pattern's match count.
                ' Errors are swallowed, so a missing pgProgress does not stop the listing.
                ' DoEvents lets the form repaint during long scans.
                If bProgress Then
                    Try
                        pgProgress.Visible = True
                        pgProgress.Value = 0
                        pgProgress.Maximum = aryFI.Count
                        Application.DoEvents()
                    Catch ex As Exception
                    End Try
                End If
                Dim fi As System.IO.FileInfo
                For Each fi In aryFI
                    If bGetFullPath Then
                        ' The full path is rebuilt from DirectoryName plus a backslash and the
                        ' file name.
                        lstResult.Add(fi.DirectoryName & "\" & fi.Name)
                    Else
                        lstResult.Add(fi.Name)
                    End If
                    If bProgress Then
                        iProgressCount += 1
                        Try
                            pgProgress.Value = iProgressCount
                            Application.DoEvents()
                        Catch ex As Exception
                        End Try
                    End If
                Next
                If bProgress Then
                    Try
                        pgProgress.Visible = False
                        Application.DoEvents()
                    Catch ex As Exception
                    End Try
                End If
            Next
            'ソート
            lstResult.Sort()
        End If

        ' The matches from all patterns are sorted together with the default string comparer. When
        ' the folder does not exist, nothing is searched and an empty list is returned.
        Return lstResult

    End Function

    ''' <summary>
    ''' ファイル保存ダイアログ
    ''' </summary>
    ''' <param name="sExt">
    ''' 入力:ファイルタイプ(.csv、.txt、*.*)
    ''' </param>
    ''' <param name="sInitDirectory">
    ''' 入力:初期表示ディレクトリ
    ''' </param>
    ''' <returns>
    ''' 選択したファイル(フルパス)
    ''' </returns>
    Public Function gf_Dialog_FileSave(Optional sExt As String = ".csv", Optional sInitDirectory As String = "") As String
        Dim objSaveFileDialog As SaveFileDialog
        Dim sFileName As String

        objSaveFileDialog = New SaveFileDialog()
        gf_Dialog_FileSave = ""
        objSaveFileDialog.FileName = ""
        objSaveFileDialog.InitialDirectory = sInitDirectory
        ' Only ".csv" gets its own filter; any other value shows all files.
        Select Case sExt
            Case ".csv"
                objSaveFileDialog.Filter = "CSVファイル(*.csv)|*.csv"
            Case Else
                objSaveFileDialog.Filter = "すべてのファイル(*.*)|*.*"
        End Select
        objSaveFileDialog.FilterIndex = 1
        objSaveFileDialog.Title = "保存先のファイルを選択してください"
        objSaveFileDialog.RestoreDirectory = True
        objSaveFileDialog.OverwritePrompt = True
        objSaveFileDialog.CheckPathExists = True

        If objSaveFileDialog.ShowDialog() = DialogResult.OK Then
            sFileName = objSaveFileDialog.FileName
            ' InStrRev looks for sExt anywhere in the name, so the extension is added only when
            ' that text is absent altogether. For example, "report" becomes "report.csv", while
            ' "report.csv" is kept. A cancelled dialog returns "".
            If InStrRev(sFileName, sExt) <= 0 Then
                sFileName = sFileName & sExt
            End If
            gf_Dialog_FileSave = sFileName
        End If

    End Function

    ''' <summary>
    ''' ファイルサイズ取得
    ''' </summary>
    ''' <param name="sFileName"></param>
    ''' <returns>ファイルサイズ(Byte)</returns>
    Public Function gf_File_GetSize(ByVal sFileName As String) As Long
        ' FileInfo.Length throws FileNotFoundException for a missing file, and nothing here
        ' catches it.
        Dim fi As FileInfo = New FileInfo(sFileName)
        Return fi.Length
    End Function

    ''' <summary>
    ''' フォルダコピー
    ''' </summary>
    ''' <param name="sFolderFrom">コピー元フォルダパス</param>
    ''' <param name="sFolderTo">コピー先フォルダパス</param>
    ''' <param name="bCopySubFolder">True:サブフォルダコピー有</param>
    Public Sub gf_Folder_Copy( _
        ByVal sFolderFrom As String _
        , ByVal sFolderTo As String _
        , ByVal bCopySubFolder As Boolean _
    )
        Dim di As DirectoryInfo = New DirectoryInfo(sFolderFrom)
        Dim lstCopyError As New List(Of String)
        'ディレクトリが存在しない場合は例外をスロー
        If Not di.Exists Then
            ' This exception is not caught here, so a missing source stops the copy and propagates
            ' through any recursive callers.
            Throw New DirectoryNotFoundException("Source directory does not exist or could not be found: " & sFolderFrom)
        End If
        'コピー元のディレクトリ内にあるすべてのフォルダを取得
        Dim subFolders() As DirectoryInfo = di.GetDirectories()
        'コピー先ディレクトリがなければ作成する
        gf_Folder_Create(sFolderTo)
        'すべてのファイルをコピーする
        Dim files() As FileInfo = di.GetFiles()
        Dim aa As FileInfo
        For Each aa In files
            '(上書き可能)
            Dim sPath As String = Path.Combine(sFolderTo, aa.Name)
            Try
                ' Every file is first copied with overwrite. A name containing "^" also gets a
                ' second copy with "^" replaced by an apostrophe, so "a^b.txt" also produces
                ' "a'b.txt", unless that name already exists in the destination.
                aa.CopyTo(sPath, True)
                '「^」を含むか比較
                If aa.Name.Contains("^") Then
                    '「^」をコーテーションに変換して名称を作成
                    sPath = Path.Combine(sFolderTo, aa.Name.Replace("^", "'"))
                    '変換した名称のファイルが存在しない場合上書きコピー
                    If Not File.Exists(sPath) Then
                        aa.CopyTo(sPath, True)
                    End If
                End If
            Catch ex As Exception
                ' A failed copy is recorded with a timestamp and the path last attempted, and the
                ' loop moves on to the next file.
                lstCopyError.Add(Format(Now(), "yyyy/MM/dd HH:mm:ss") & " " & sPath & " " & ex.Message)
            End Try
        Next

        If bCopySubFolder Then
            '再帰的に行う
            Dim subFolder As DirectoryInfo
            ' bCopySubFolder is passed down, so the whole tree is copied, and each recursion level
            ' keeps its own error list.
            For Each subFolder In subFolders
                'コピー先のディレクトリ名を作成
                Dim copyTo As String = Path.Combine(sFolderTo, subFolder.Name)
                '再帰
                gf_Folder_Copy(subFolder.FullName, copyTo, bCopySubFolder)
            Next
        End If
        If lstCopyError.Count > 0 Then
            ' Errors are appended to "FileCopyError.txt", a relative path resolved against the
            ' current working directory, in the character code from configuration. Every level
            ' that had errors appends its own block.
            gf_TextFile_Save("FileCopyError.txt", lstCopyError, True, gf_Config_Get(ConfigKeys.CharCode))
        End If
    End Sub

    ''' <summary>
    ''' フォルダ選択ダイアログ
    ''' </summary>
    ''' <param name="sSelectedPath">初期選択されているフォルダのパス</param>
    ''' <param name="bShowNewFolderButton">新しいフォルダ作成ボタンの有無(True:有）</param>
    ''' <param name="bCancel">キャンセルしたかを返す（True:キャンセル）</param>
    ''' <returns>選択したディレクトリのフルパス</returns>
    Public Function gf_Dialog_FolderSelect(ByVal sSelectedPath As String, ByVal bShowNewFolderButton As Boolean, Optional ByRef bCancel As Boolean = False) As String
        Dim objFolderBrowserDialog As FolderBrowserDialog
        Dim sReturn As String

        sReturn = ""
        objFolderBrowserDialog = New FolderBrowserDialog()

        objFolderBrowserDialog.Description = "フォルダを選択して下さい"
        objFolderBrowserDialog.RootFolder = Environment.SpecialFolder.MyComputer
        ' ShowNewFolderButton is only ever switched off here; otherwise it keeps the dialog's
        ' default.
        If Not bShowNewFolderButton Then
            objFolderBrowserDialog.ShowNewFolderButton = False
        End If
        ' An empty starting path is replaced with a fixed default folder.
        If sSelectedPath = "" Then
            '初期表示フォルダの指定がなければローカルディスク
            sSelectedPath = "C:\Program Files\"
        End If
        objFolderBrowserDialog.SelectedPath = sSelectedPath

        If objFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            sReturn = objFolderBrowserDialog.SelectedPath
        Else
            ' bCancel is only set to True and never reset, so a caller reusing the variable must
            ' clear it first. A cancelled dialog returns "".
            bCancel = True
        End If
        objFolderBrowserDialog.Dispose()
        gf_Dialog_FolderSelect = sReturn

    End Function

    ''' <summary>
    ''' ファイル選択ダイアログ
    ''' </summary>
    ''' <param name="txtFile">セットするテキストボックスオブジェクト</param>
    ''' <param name="iFileType">取得するファイルタイプ</param>
    ''' <param name="sInitialDirectory">初期表示フォルダ</param>
    ''' <returns>True</returns>
    Public Function gf_Dialog_FileSelect( _
            ByRef txtFile As ZendaroExtendControl.AecTextBox, _
            ByVal iFileType As Integer, ByVal sInitialDirectory As String _
         ) As Boolean
        Dim objOpenFileDialog As OpenFileDialog

        objOpenFileDialog = New OpenFileDialog()

        If sInitialDirectory <> "" Then
            objOpenFileDialog.InitialDirectory = sInitialDirectory
        End If

        ' The function returns True whether the user picks a file or cancels.
        gf_Dialog_FileSelect = True

        Dim sErrInfo As String = ""

        ' Codes other than 1, 2 and 5 to 9 leave the dialog without a filter or title, and later
        ' skip the configuration update.
        Select Case iFileType
            Case 1  'Image
                objOpenFileDialog.Filter = "Image Files|*.jpg;*.bmp;*.tif;*.png"
                ' When bPDFOption is set, ";*.pdf" joins the image patterns, so PDFs appear under
                ' the same filter entry.
                If bPDFOption Then objOpenFileDialog.Filter += ";*.pdf"
                objOpenFileDialog.Title = "イメージファイル選択"
            Case 2  'CSV
                objOpenFileDialog.Filter = "CSV File|*.csv"
                objOpenFileDialog.Title = "CSVファイル選択"
            Case 5  'Bwd/Csv/Zipファイル
                objOpenFileDialog.Filter = "注文データ|*.bwd;*.csv;*.zip"
                objOpenFileDialog.Title = "BWD,CSV,ZIPファイル選択"
            Case 6  'パターンファイル
                objOpenFileDialog.Filter = "Pattern File|*.lof;*.jtf"
                objOpenFileDialog.Title = "パターンファイル選択"
            Case 7  'バックアップファイル
                objOpenFileDialog.Filter = "Backup File|*.bak"
                objOpenFileDialog.Title = "バックアップファイル選択"
            Case 8  'DATファイル
                objOpenFileDialog.Filter = "Data File|*.dat"
                objOpenFileDialog.Title = "ファイル選択"
            Case 9  'Bwdファイル
                objOpenFileDialog.Filter = "注文データ|*.bwd"
                objOpenFileDialog.Title = "BWDファイル選択"
        End Select

        If objOpenFileDialog.ShowDialog() = DialogResult.OK Then
            ' The chosen path goes straight into the text box, and cancelling leaves the text box
            ' unchanged.
            txtFile.Text = objOpenFileDialog.FileName

            Dim sKind As String = ""
            Select Case iFileType
                Case 1
                    sKind = "Image"
                Case 2
                    sKind = "CSV"
                Case 5
                    sKind = "BwdCsvZip"
                Case 6
                    sKind = "Pattern"
                Case 7
                    sKind = "Backup"
                Case 8
                    sKind = "Dat"
                Case 9
                    sKind = "Bwd"
            End Select
            If sKind <> "" Then
                'Configから該当の種類の保存場所を取得
                Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)
                Dim lstName As List(Of String) = New List(Of String)
                Dim lstSection As List(Of String) = New List(Of String)
                Dim lstValue As List(Of String) = New List(Of String)
                ' Only the folder of the chosen file is stored, for later use as the initial
                ' directory.
                Dim sInitFolder As String = System.IO.Path.GetDirectoryName(txtFile.Text)
                lstName.Clear()
                lstSection.Clear()
                lstValue.Clear()
                lstName.Add("InitFolder")
                lstSection.Add(sKind)
                lstValue.Add(sInitFolder)
                ' The folder is written as "InitFolder" under the section named by sKind in the
                ' relative path config\BCPConfig.xml. LoadConfig then runs so that gf_Config_Get
                ' returns the new value immediately.
                clsXML.EditXML("config\BCPConfig.xml", lstName, lstSection, lstValue, True, True)
                clsXML.LoadConfig()                                                                                          'コンフィグ再読み込み
            End If
        End If

    End Function

    ''' <summary>
    ''' Configから該当の種類の保存場所を取得しSUBに渡す
    ''' </summary>
    ''' <param name="sInitFolder">ファイルダイアログの初期フォルダ</param>
    ''' <param name="sType">Configから取得してくる項目</param>
    Public Sub GetInitFolderFromConfig(ByRef sInitFolder As String, ByVal sType As String)
        Dim strConfig As String = ""
        ' The key is "InitFolder." plus sType, for example "InitFolder.CSV". When the configured
        ' value is empty, sInitFolder keeps the caller's default.
        strConfig = "InitFolder." + sType
        If gf_Config_Get(strConfig) <> "" Then
            'ファイルパスがあればそれを代入
            sInitFolder = gf_Config_Get(strConfig)
        End If
    End Sub

    ''' <summary>
    ''' 外字のファイルパスを返す
    ''' </summary>
    ''' <param name="iGaijiType">外字のタイプ</param>
    ''' <param name="sGaijiCode">外字のコード</param>
    ''' <returns>対象外字のファイルパス</returns>
    Public Function gf_Gaiji_GetFilePath(ByVal iGaijiType As String, ByVal sGaijiCode As String) As String
        gf_Gaiji_GetFilePath = ""
        If sGaijiCode <> "" Then
            ' Example: type "1" and code "AB12" give "<FontType>1\AB\AB12.jpg", and a
            ' one-character code "A" gives "<FontType>1\A\A.jpg". A missing image falls back to
            ' NON.jpg, and an empty code returns "".
            Dim sGaijiFilePath As String = gf_FileFolder_Get("FontType", False) & iGaijiType & _
                                           "\" & Left(sGaijiCode, 2) & "\" & sGaijiCode & ".jpg"
            If Not File.Exists(sGaijiFilePath) Then sGaijiFilePath = gf_FileFolder_Get("NON.jpg", False)
            gf_Gaiji_GetFilePath = sGaijiFilePath
        End If
    End Function
    ''' <summary>
    ''' Moves a file into a subfolder of its own folder by copying it and then deleting the
    ''' original. For example, "C:\data\a.csv" with "done" goes to "C:\data\done\a.csv", or to
    ''' "C:\data\done\b.csv" when sMoveFileName is "b.csv".
    ''' </summary>
    Public Function gf_File_MoveUnderFolder( _
        ByVal sFileName As String _
        , ByVal sMoveFolder As String _
        , Optional sMoveFileName As String = "" _
    ) As Boolean
        gf_File_MoveUnderFolder = True
        '移動先フォルダパス取得
        Dim sTo As String = System.IO.Path.GetDirectoryName(sFileName)
        Dim sFile As String = System.IO.Path.GetFileName(sFileName)
        If sMoveFileName <> "" Then
            sFile = sMoveFileName
        End If
        ' Trailing backslashes are added so sMoveFolder works with or without one.
        If Not sTo.EndsWith("\") Then
            sTo = sTo & "\"
        End If
        sTo = sTo & sMoveFolder
        If Not sTo.EndsWith("\") Then
            sTo = sTo & "\"
        End If
        '移動先にフォルダ作成
        If Not gf_Folder_Create(sTo) Then
            gf_File_MoveUnderFolder = False
            Exit Function
        End If
        'コピー
        If Not gf_File_Copy(sFileName, sTo & sFile, True) Then
            gf_File_MoveUnderFolder = False
            Exit Function
        End If
        'コピー元に同じファイルがあれば削除
        If Not gf_File_Delete(sFileName) Then
            gf_File_MoveUnderFolder = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' ファイルコピー
    ''' </summary>
    ''' <param name="sPathFrom">コピー元ファイルパス</param>
    ''' <param name="sPathto">コピー先ファイルパス</param>
    ''' <param name="bOverWrite">ファイルが存在している場合上書きするかどうか</param>
    ''' <returns></returns>
    Public Function gf_File_Copy(ByVal sPathFrom As String, ByVal sPathTo As String, Optional ByVal bOverWrite As Boolean = True) As Boolean
        gf_File_Copy = True
        Try
            ' With bOverWrite False, an existing target makes File.Copy throw, and the function
            ' returns False.
            File.Copy(sPathFrom, sPathTo, bOverWrite)
        Catch ex As Exception
            gf_File_Copy = False
            clsLog.Err("ファイルコピーに失敗　コピー元：" & sPathFrom & "　コピー先：" & sPathTo & "　ファイル上書き：" & bOverWrite)
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' ファイル名称変更または移動
    ''' </summary>
    ''' <param name="sPathFrom">移動元ファイルパス</param>
    ''' <param name="sPathTo">移動先ファイルパス</param>
    ''' <returns></returns>
    Public Function gf_File_Move(ByVal sPathFrom As String, ByVal sPathTo As String) As Boolean
        gf_File_Move = True
        Try
            ' File.Move throws when the target already exists, which makes the function return
            ' False.
            File.Move(sPathFrom, sPathTo)
        Catch ex As Exception
            gf_File_Move = False
            clsLog.Err("ファイル名変更に失敗　移動元：" & sPathFrom & "　移動先：" & sPathTo)
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' ファイル削除
    ''' </summary>
    ''' <param name="sFileName"></param>
    ''' <returns></returns>
    Public Function gf_File_Delete(sFileName As String) As Boolean
        gf_File_Delete = True
        Try
            ' File.Delete does not throw for a file that does not exist, so a missing file still
            ' returns True.
            File.Delete(sFileName)
        Catch ex As Exception
            gf_File_Delete = False
            clsLog.Err("ファイル削除に失敗：" & sFileName)
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' フォルダ作成
    ''' </summary>
    ''' <param name="sFolderName">作成フォルダ名</param>
    ''' <returns>
    ''' True：成功
    ''' False：失敗
    ''' </returns>
    Public Function gf_Folder_Create(ByVal sFolderName As String) As Boolean
        gf_Folder_Create = True
        Try
            ' CreateDirectory also creates any missing parent folders, and a folder that already
            ' exists counts as success.
            If Not Directory.Exists(sFolderName) Then
                Directory.CreateDirectory(sFolderName)
            End If
        Catch ex As Exception
            gf_Folder_Create = False
            clsLog.Err("フォルダ作成に失敗：" & sFolderName)
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' サブフォルダ有りフォルダ作成
    ''' </summary>
    ''' <param name="sPath">作成フォルダパス</param>
    ''' <param name="sCreatePath">作成するフォルダの親パス</param>
    ''' <returns></returns>
    Public Function gf_Folder_CreateWithSubFolder(ByVal sPath As String, ByVal sCreatePath As String) As Boolean
        gf_Folder_CreateWithSubFolder = False
        Dim sFolderArray() As String
        Try
            sFolderArray = sPath.Split("\")
            'フォルダ配列数-1がラストのフォルダまでのパスの数
            Dim llCnt As Long = sFolderArray.Count - 1
            '指定フォルダパス末尾が「\」でない場合「\」を追加
            sCreatePath = gf_Path_EndsWith(sCreatePath, "\")
            ' The loop stops one short, so the last segment is treated as a file name and not
            ' created. For example, "a\b\c.txt" with "C:\root" creates "C:\root\a" and
            ' "C:\root\a\b". A False result from gf_Folder_Create is ignored, so the function
            ' returns True unless an exception escapes.
            For i As Long = 0 To llCnt - 1
                gf_Folder_Create(sCreatePath & sFolderArray(i))
                'フォルダパス末尾「\」追加
                sCreatePath = gf_Path_EndsWith(sCreatePath & sFolderArray(i), "\")
            Next
            gf_Folder_CreateWithSubFolder = True
        Catch ex As Exception
            clsLog.Err("フォルダ作成に失敗：")
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' フォルダ削除
    ''' </summary>
    ''' <param name="sFolderName">削除するフォルダのフルパス</param>
    ''' <returns>
    ''' True：成功
    ''' False：失敗
    ''' </returns>
    Public Function gf_Folder_Delete(ByVal sFolderName As String) As Boolean
        gf_Folder_Delete = True
        Try
            Dim dir As New DirectoryInfo(sFolderName)
            ' Delete(True) removes everything inside; a missing folder or a read-only file inside
            ' raises an exception, and the result is False.
            dir.Delete(True)
        Catch ex As Exception
            gf_Folder_Delete = False
            clsLog.Err("フォルダ削除に失敗：" & sFolderName)
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number" & CStr(Err.Number))
        End Try
    End Function

    ''' <summary>
    ''' Empties a folder without removing it. Top-level files have their read-only flag cleared and
    ''' are deleted, then each subfolder is emptied and removed. The function returns True even when
    ''' individual deletes fail, because the helpers only log those failures.
    ''' </summary>
    Public Function gf_Folder_AllFileDelete(ByVal sFolderPath As String) As Boolean
        Dim lstFile As New List(Of String)
        Dim sSubFolder() As String
        gf_Folder_AllFileDelete = False

        clsLog.info("フォルダ内のファイルを全削除：" & sFolderPath)

        lstFile = gf_File_GetFolderAllFile(sFolderPath, ".*", True, False)

        For Each sFileName In lstFile
            ' The read-only flag is cleared first because File.Delete refuses read-only files.
            gf_File_Attrbutes_ChangeNormal(sFileName)
            gf_File_Delete(sFileName)
        Next

        '再帰的にサブフォルダを選択してファイル削除
        If Directory.Exists(sFolderPath) Then
            ' AllDirectories lists subfolders at every depth, not only the direct children.
            sSubFolder = Directory.GetDirectories(sFolderPath, "*", SearchOption.AllDirectories)
            For Each sF In sSubFolder
                gf_Folder_AllFileDelete(sF)
                gf_Folder_Delete(sF)
            Next
        End If

        gf_Folder_AllFileDelete = True
    End Function

    Private Sub gf_File_Attrbutes_ChangeNormal(ByVal sFilePath As String)
        Dim fi As New FileInfo(sFilePath)

        ' Only read-only files are changed. Setting Normal also clears any other attributes, such
        ' as Hidden.
        If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            fi.Attributes = FileAttributes.Normal
        End If
    End Sub

    ''' <summary>
    ''' FontRuleの全削除
    ''' </summary>
    ''' <param name="arSelID">選択文字配列</param>
    Public Function gf_FontRule_Delete(ByRef arSelID As List(Of String)) As Boolean
        Dim arKeyAndName() As String
        Dim arKey() As String
        Dim arName() As String
        Dim sKeyName As String
        Dim lstFile As New List(Of String)

        gf_FontRule_Delete = False

        For ii = 0 To arSelID.Count - 1
            ' Each entry must contain a comma with an "=" in both halves, and the value after each
            ' "=" is used, so "x=K1,y=N1" gives "K1_N1_*.rle". A missing piece raises an
            ' IndexOutOfRangeException, which is not caught here.
            arKeyAndName = arSelID(ii).Split(",")
            arKey = arKeyAndName(0).Split("=")
            arName = arKeyAndName(1).Split("=")
            sKeyName = arKey(1) & "_" & arName(1) & "_*.rle"
            ' gf_File_GetFolderAllFile adds a leading "*", so the search also matches names that
            ' merely contain the key, such as "ZK1_N1_2.rle". The StartsWith test then keeps only
            ' names that begin with the prefix, ignoring case.
            lstFile = gf_File_GetFolderAllFile(gf_FileFolder_Get("rule\", False), sKeyName, True, False)
            For iii = 0 To lstFile.Count - 1
                If Path.GetFileName(lstFile(iii)).StartsWith(arKey(1) & "_" & arName(1) & "_", StringComparison.OrdinalIgnoreCase) Then
                    gf_File_Delete(lstFile(iii))
                End If
            Next
        Next

        gf_FontRule_Delete = True

    End Function

    ''' <summary>
    ''' 解凍
    ''' </summary>
    ''' <param name="sZipFile">圧縮ファイル名</param>
    ''' <returns>解凍したファイル名</returns>
    Public Function gf_Zip_Extract(ByVal sZipFile As String) As List(Of String)
        Dim sWorkFolder As String
        Dim lstExtractFile As New List(Of String)

        ' The work folder under "work\" is named from the current time to the second, so two calls
        ' within the same second share one folder.
        sWorkFolder = gf_FileFolder_Get("work\", False) & Format(Now, "yyyyMMddHHmmss")
        gf_Folder_Create(sWorkFolder)

        Using objZip As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(sZipFile)
            ' Only entries whose full name ends in ".bwd", in any case, are extracted, in order of
            ' full name.
            For Each ZipArchiveEntry As IO.Compression.ZipArchiveEntry In objZip.Entries.Where(Function(e) e.FullName.EndsWith(".bwd", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(e) e.FullName)
                ' Name drops the entry's directory part, so files are extracted flat.
                ' ExtractToFile without overwrite throws if that file already exists, for example
                ' when two zip folders hold the same name. Nothing here catches it.
                Dim sFileName As String = Path.Combine(sWorkFolder, ZipArchiveEntry.Name)
                ZipArchiveEntry.ExtractToFile(sFileName)   ' extract files
                lstExtractFile.Add(sFileName)
            Next
        End Using

        gf_Zip_Extract = lstExtractFile

    End Function

    ''' <summary>
    ''' 親機から子機へ外字、郵便、文字種などをコピー
    ''' </summary>
    ''' <param name="sFolder">コピー先フォルダ</param>
    ''' <param name="sFileName">コピーしたいファイル名</param>
    Public Sub gs_FileCopyFromParentMachine(sFolder As String, sFileName As String)

        Dim sBasePath As String

        ' The copy runs only when BasePath is configured. Source and target come from
        ' gf_FileFolder_Get with the same name and differ only in the Boolean argument. Copy
        ' failures are logged by gf_File_Copy and not reported to the caller.
        sBasePath = gf_FileFolder_Get("BasePath", False)
        If sBasePath <> "" Then
            Dim sCopyFrom As String = gf_FileFolder_Get(sFileName, True)
            Dim sCopyTo As String = gf_FileFolder_Get(sFileName, False)
            clsLog.info("コピー元ファイル：" & sCopyFrom)
            clsLog.info("コピー先ファイル：" & sCopyTo)
            gf_File_Copy(sCopyFrom, sCopyTo, True)
        End If

    End Sub

    ''' <summary>
    ''' Adds a number until the name is free: if "C:\out\a.pdf" exists it becomes "C:\out\a1.pdf",
    ''' then "a2.pdf". The number is always added to the original base name, never accumulated. A
    ''' path that does not exist is left unchanged.
    ''' </summary>
    Public Sub gf_FileRename(ByRef sPDFFile As String)
        Dim i As Integer = 1
        Dim sFolder As String = System.IO.Path.GetDirectoryName(sPDFFile)
        Dim sFileName As String = System.IO.Path.GetFileNameWithoutExtension(sPDFFile)
        Dim sExt As String = System.IO.Path.GetExtension(sPDFFile)

        Do While System.IO.File.Exists(sPDFFile)
            '作成予定の台紙オーダー用PDFのKEY（発送先＋商品名）がすでにリストにある場合は末尾にNoを付加する
            sPDFFile = sFolder & "\" & sFileName & i & sExt
            i += 1
            clsLog.Debug("すでにPDFリストに登録済のファイル名だったため、リネーム：" & sPDFFile)
        Loop

    End Sub

    ''' <summary>
    ''' 読み込んだファイルをリネームしは移動する場合に元のファイル名を変更する
    ''' </summary>
    ''' <param name="sFileName">元のファイル名</param>
    ''' <param name="sAddString">変更付加文字列</param>
    ''' <param name="bFullPath">True:フルパスで返す</param>
    ''' <returns>変更後のファイル名 or パス</returns>
    Public Function gf_File_Rename(ByRef sFileName As String, ByVal sAddString As String, Optional bFullPath As Boolean = False) As String
        ' This is only string work: no file is touched and sFileName is not modified. For example,
        ' "C:\in\a.csv" with "_done" gives "a_done.csv", or "C:\in\a_done.csv" when bFullPath is
        ' True.
        Dim sFileNameBefore As String = System.IO.Path.GetFileNameWithoutExtension(sFileName)
        Dim sExt As String = System.IO.Path.GetExtension(sFileName)
        If bFullPath Then
            Dim sFolder As String = System.IO.Path.GetDirectoryName(sFileName)
            gf_File_Rename = sFolder & "\" & sFileNameBefore & sAddString & sExt
        Else
            gf_File_Rename = sFileNameBefore & sAddString & sExt
        End If
    End Function

End Module
