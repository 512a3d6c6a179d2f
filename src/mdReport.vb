' Fills Excel report templates through ClosedXML and saves each result as a timestamped copy,
' optionally converting it to PDF through Excel automation. Each Make function follows the same
' path: open the template, map template cells to data columns from config, and walk the rows of a
' clsDataTable. Whenever a page fills or a break-key value changes, it copies the base sheet to a
' new "SheetN" and writes header, detail and total cells. At the end it sets print areas, deletes
' the base sheet, saves and exports. The CountPage functions run the same break logic first and
' return per-group totals or per-sheet "n/m" labels, which the matching Make function consumes in
' page order, so both sides must read the same break keys and row ranges. The helpers keep no
' module-level state: paging state lives in locals passed ByRef, such as the sheet counter and the
' previous-row key dictionary.
Imports ClosedXML.Excel
Module mdReport
    ''' <summary>
    ''' 帳票テンプレートオープン
    ''' </summary>
    ''' <param name="sFileName">帳票テンプレートファイル名</param>
    ''' <param name="sBaseSheetName">帳票ベースシート名</param>
    ''' <param name="wBook">Workbook</param>
    ''' <param name="wBaseSheet">ベースシート</param>
    ''' <returns>True=OK、False=NG</returns>
    ''' <remarks></remarks>
    Public Function OpenReportTemplate(
            sFileName As String,
            sBaseSheetName As String,
            ByRef wBook As XLWorkbook,
            ByRef wBaseSheet As IXLWorksheet,
            Optional bSimpleMessage As Boolean = False
        ) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I : 帳票テンプレートファイル名 
        '          ：sBaseSheetName    -  I : 帳票ベースシート名
        '          ：wBook             -  I/O: Workbook
        '          ：wBaseSheet        -  I/O: ベースシート
        ' 　　　　　：bSimpleMessage    -  I :　True=Exception.messageのみを表示する
        ' 戻り値   ：True=OK,False=NG  -    : 
        ' 機能説明 ：帳票テンプレートオープン
        '-----------------------------------------------------------------------
        OpenReportTemplate = True

        ' The result is preset to True before the Try, so only an exception while loading or
        ' looking up the sheet turns it False. Callers treat False as "stop", and by then the
        ' error has already been shown to the user.
        Try
            ' ClosedXML reads the whole template into memory. Every caller later writes with
            ' SaveAs under a new name, so the template file itself is left as it was.
            wBook = New XLWorkbook(sFileName)
            ' If the base sheet lookup fails, wBook has already been assigned but wBaseSheet has
            ' not. The Catch below then reports the error and the function returns False.
            wBaseSheet = wBook.Worksheet(sBaseSheetName)

        Catch ex As Exception
            ' The full exception text, including the stack trace, is always logged; bSimpleMessage
            ' only shortens what the user sees on screen.
            clsLog.Err(ex.ToString, Nothing)
            ' Err.Number is the VB error number set alongside the caught exception; it is logged
            ' for cross-reference with older error codes.
            clsLog.Err("Err.Number：" & Err.Number, Nothing)
            ' In this file only gf_Report_QuavelinNohinJuryoMake passes True here, so its users
            ' see just ex.Message instead of the full exception dump.
            If bSimpleMessage Then
                ShowMessage("E", My.Resources.Msg_E_Message, ex.Message)
            Else
                ShowMessage("E", My.Resources.Msg_E_Message, ex.ToString)
            End If
            OpenReportTemplate = False
        End Try
    End Function
    ''' <summary>
    ''' 改ページキーとするカラム情報を展開する
    ''' </summary>
    ''' <param name="sRePageCol">リセットページ対象項目</param>
    ''' <param name="lstNewPageCol">出力するカラムリスト</param>
    ''' <remarks></remarks>
    Public Sub SetRePageColumn(sRePageCol As String, ByRef lstNewPageCol As List(Of String))
        '-----------------------------------------------------------------------
        ' 引数     ：sRePageCol     -  I : リセットページ対象項目
        '          ：lstNewPageCol  -  I/O : 出力するカラムリスト
        ' 機能説明 ：改ページキーとするカラム情報を展開する
        '-----------------------------------------------------------------------
        Dim cReport_RePageColumn() As String
        Dim iRepageColumnMAX As Integer
        Dim i As Integer

        ' An empty setting leaves the list untouched. CheckRePage then has no keys to compare and
        ' never reports a break, so paging depends on row count alone.
        If sRePageCol = "" Then Exit Sub
        ' The split is on commas only and each piece is used exactly as written, so "sA, sB"
        ' yields the key " sB" with its leading space.
        cReport_RePageColumn = sRePageCol.Split(","c)

        ' The upper bound is the last array index, e.g. "sHaisoID,sName" gives two pieces and a
        ' bound of 1.
        iRepageColumnMAX = cReport_RePageColumn.Count - 1

        ' Items are appended, not replaced. Every caller passes a freshly created list, which
        ' keeps the break-key list free of duplicates.
        For i = 0 To iRepageColumnMAX
            lstNewPageCol.Add(cReport_RePageColumn(i))
        Next

    End Sub
    ''' <summary>
    ''' Configファイルに設定されている行数分、Configのキー情報を取得
    ''' </summary>
    ''' <param name="dicDataRow">取得したキー情報を格納するDictionary</param>
    ''' <param name="iColumnMax">キー情報の行数</param>
    ''' <param name="sColumn">Configのキー名</param>
    ''' <param name="sColumnDBName">Configのキー名</param>
    ''' <remarks>シート上へのデータの書き込み順序、、帳票に表示するデータは
    ''' DB項目ではなく、レイアウトにのっとって表示する必要があります。sColumn、sColumnDBNameは
    ''' 対になっていて、dicDataRowの構造は次のようになります。
    ''' 　　  [Key]             [Value]
    ''' 　　　"Column1"       DB項目キー
    ''' 　　　"Column2"       DB項目キー
    ''' 　　　"Column3"       DB項目キー
    ''' 　　　…の順となります。KeyからCell情報、ValueからDBデータをそれぞれ取得するのです。</remarks>
    Public Sub SetColumnRow(ByRef dicDataRow As Dictionary(Of String, String), iColumnMax As Integer, sColumn As String, sColumnDBName As String)
        '-----------------------------------------------------------------------
        ' 引数     ：iColumnMax      -  I : Configファイルに定義されているキー行数
        '          ：sColumn         -  I : Config上の項目名
        '          ：sColumnDBName   -  I : Config上のDB項目情報連番までの名称
        '          ：dicDataRow      -  I : DB項目とシート上の連番の関連付け情報
        ' 機能説明 ：Configファイルに設定されている行数分、Configのキー情報をdicDataRowにセットする
        '-----------------------------------------------------------------------
        Dim iCnt As Integer

        ' With iColumnMax = 3 this reads sColumn & "1".."3" as cell keys and sColumnDBName &
        ' "1".."3" as data-column names, pairing them by the same number. Dictionary.Add throws if
        ' two settings name the same cell, and a count of 0 or less adds nothing. Callers that
        ' switch layouts call Clear first, because adding onto an existing map would hit that
        ' duplicate-key exception.
        For iCnt = 1 To iColumnMax
            ' Colmn情報作成
            dicDataRow.Add(gf_Config_Get(sColumn & CStr(iCnt)), gf_Config_Get(sColumnDBName & CStr(iCnt)))
        Next

    End Sub

    ''' <summary>
    ''' 項目の配列を与え、、項目に設定されているレコード上のデータが前行のレコードデータと異なっているか判定
    ''' </summary>
    ''' <param name="dRow">判定対象レコード</param>
    ''' <param name="dicRePage">改ページ判定キーの前行レコードデータ</param>
    ''' <param name="lstRePageCol">改ページ判定キー項目リスト</param>
    ''' <returns>改ページ判定キー項目の中で前行のデータと異なっているものがあるかを返す</returns>
    ''' <remarks>Trueの場合、改ページの対象とします。</remarks>
    Public Function CheckRePage(ByRef dRow As DataRow, ByRef dicRePage As Dictionary(Of String, String), ByRef lstRePageCol As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：dRow              -  I : 対象レコード
        '          ：dicRePage         -  I/O : キー項目名をKey、キーレコードのデータをValueに保持した
        '          ：lstRePageCol      -  I : 比較対象項目
        ' 戻り値   ：True=OK,False=NG  -    : 
        ' 機能説明 ：キー項目名をKey、キーレコードのデータをValueに保持したdicRePageから
        '-----------------------------------------------------------------------
        Dim sColumnName As String
        ' The default is False, so the first row of a run and any row whose key values all match
        ' the stored ones report no break.
        Dim bRet As Boolean = False

        ' An empty dictionary means this is the first call of a run: the branch below only records
        ' the key values and returns False. Callers start the first page through their own
        ' iRecKensu = 0 or iLineRecordCnt = 0 test instead. Because the dictionary is the only
        ' memory of the previous row, each run needs a fresh dictionary and a call for every row.
        If dicRePage.Count > 0 Then
            ' The loop continues after the first difference so that every stored value moves to
            ' the current row, not just the keys checked up to that point.
            For Each sColumnName In lstRePageCol
                ' Indexing dicRePage requires each key to have been stored on the first call, so
                ' the key list must stay the same for the whole run. Example: stored sHaisoID "A"
                ' with current "B" sets bRet.
                If dicRePage(sColumnName) <> gf_DataRow_GetData(dRow, sColumnName) Then bRet = True
                '次行センスに備え更新
                dicRePage(sColumnName) = gf_DataRow_GetData(dRow, sColumnName)
            Next
        Else
            ' With an empty key list nothing is stored, so Count stays 0 and every call lands here
            ' and returns False.
            For Each sColumnName In lstRePageCol
                dicRePage.Add(sColumnName, gf_DataRow_GetData(dRow, sColumnName))
            Next
        End If

        ' True means at least one break-key column changed from the previous row; callers then
        ' close the current group and open a new sheet.
        Return bRet

    End Function
    ''' <summary>
    ''' 項目の配列を与え、前行のレコードデータと異なっているか判定(宇宙専用)
    ''' </summary>
    ''' <param name="dRow1">判定対象レコード</param>
    ''' <param name="dRow2">前レコード</param>
    ''' <param name="lstRePageCol">改ページ判定キー項目リスト</param>
    ''' <returns>改ページ判定キー項目の中で前行のデータと異なっているものがあるかを返す</returns>
    ''' <remarks>Trueの場合、改ページの対象とします。</remarks>
    Public Function CheckRePage(ByRef dRow1 As DataRow, ByRef dRow2 As DataRow, ByRef lstRePageCol As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：dRow1             -  I : 対象レコード
        '          ：dRow2             -  I : 前レコード
        '          ：lstRePageCol      -  I : 比較対象項目
        ' 戻り値   ：True=OK,False=NG  -    : 
        ' 機能説明 ：比較対象項目のデータが2レコードで異なっているか判定する
        '-----------------------------------------------------------------------
        Dim sColumnName As String
        ' This overload keeps no state; it compares the two rows directly, so the caller must
        ' supply the previous row itself.
        Dim bRet As Boolean = False

        ' Every key is compared even after a difference is found; the result is the same, just
        ' without an early exit. An empty key list returns False.
        For Each sColumnName In lstRePageCol
            If gf_DataRow_GetData(dRow1, sColumnName) <> gf_DataRow_GetData(dRow2, sColumnName) Then bRet = True
        Next

        Return bRet

    End Function
    ''' <summary>
    ''' 帳票ベースシートに印刷データをセット
    ''' </summary>
    ''' <param name="wSheet">帳票に向け書き込むワークシートオブジェクト</param>
    ''' <param name="dicHeaderInfo">ヘッダー項目のセル名とDB項目名のディクショナリ</param>
    ''' <remarks>
    ''' dicHeaderInfoの構造は次です。
    ''' 　　  [Key]           [Value]
    ''' 　　　"A1"         項目名
    ''' 　　　"B2"         項目名
    ''' 　　　…の順となります。KeyからCell情報、ValueからDBデータをそれぞれ取得するのです。</remarks>
    Public Sub SetHeaderRow(ByRef wSheet As IXLWorksheet, ByRef dicHeaderInfo As Dictionary(Of String, String))
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  O : 書き込むワークシートオブジェクト
        '          ：dicHeaderInfo  -  I : ヘッダー項目のセル定義とレコードのデータ項目定義を保持したオブジェクト
        ' 機能説明 ：dicHeaderInfoの持つ定義にしたがってヘッダーをシートに書き込む
        '           =>dicHeaderInfoの構造は次のようになります。
        ' 　　　KeyからCell情報、ValueからDBデータの項目名を、wSheetからそれぞれ取得
        '-----------------------------------------------------------------------
        Dim sKeyValue As String

        ' Each key is a cell address such as "A1". The value is written literally as the cell
        ' content, so callers must pass the display text already resolved rather than a column
        ' name. ls_OutputSumMeisai relies on this to write pattern totals.
        For Each Column In dicHeaderInfo.Keys
            sKeyValue = Column
            ' Empty keys are skipped, so a map can carry placeholder entries without a cell behind
            ' them.
            If sKeyValue <> "" Then
                ' This overwrites whatever the template had in that cell on the copied sheet. The
                ' base sheet is never written, because callers only pass sheets returned by
                ' AddNewSheet.
                wSheet.Cell(sKeyValue).Value = dicHeaderInfo(Column)
            End If
        Next

    End Sub
    ''' <summary>
    ''' 帳票ベースシートに印刷データをセット(宇宙納品書用)
    ''' </summary>
    ''' <param name="wSheet">帳票に向け書き込むワークシートオブジェクト</param>
    ''' <param name="dicHeaderInfo">ヘッダー項目のセル名とDB項目名のディクショナリ</param>
    ''' <remarks>
    ''' dicHeaderInfoの構造は次です。
    ''' 　　  [Key]           [Value]
    ''' 　　　"A1"         項目名
    ''' 　　　"B2"         項目名
    ''' 　　　…の順となります。KeyからCell情報、ValueからDBデータをそれぞれ取得するのです。</remarks>
    Private Sub SetSouhuNohinHeaderRow(ByRef wSheet As IXLWorksheet, ByRef dicHeaderInfo As Dictionary(Of String, String))
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  O : 書き込むワークシートオブジェクト
        '          ：dicHeaderInfo  -  I : ヘッダー項目のセル定義とレコードのデータ項目定義を保持したオブジェクト
        ' 機能説明 ：dicHeaderInfoの持つ定義にしたがってヘッダーをシートに書き込む
        '           =>dicHeaderInfoの構造は次のようになります。
        ' 　　　KeyからCell情報、ValueからDBデータの項目名を、wSheetからそれぞれ取得
        '-----------------------------------------------------------------------
        Dim sKeyValue As String
        ' The configured title text and its cell tell the two layouts apart. A sheet copied from
        ' the base template carries the title; a continuation sheet copied from the second
        ' template does not. That is why the continuation template must not contain that same
        ' title text in that cell.
        Dim sTitleName As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleName)
        Dim sTitleNameCell As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleNameCell)
        '宇宙納品元タイトルかチェック
        If wSheet.Cell(sTitleNameCell).Value = sTitleName Then
            ' The first-page branch uses the first half of the map by position. With 10 entries it
            ' writes positions 0 to 4, so dicHeaderInfo must hold the first-page cells first,
            ' followed by the same number of continuation cells.
            For i As Integer = 0 To dicHeaderInfo.Count / 2 - 1
                ' Keys(i) takes the i-th key in the dictionary's enumeration order, which is why
                ' the order in which the caller added entries matters here.
                sKeyValue = dicHeaderInfo.Keys(i)
                If sKeyValue <> "" Then
                    wSheet.Cell(sKeyValue).Value = dicHeaderInfo(dicHeaderInfo.Keys(i))
                End If
            Next
        Else
            ' The continuation branch uses the second half: with 10 entries, positions 5 to 9. The
            ' continuation template reads its header values from these cells.
            For i As Integer = dicHeaderInfo.Count / 2 To dicHeaderInfo.Count - 1
                sKeyValue = dicHeaderInfo.Keys(i)
                If sKeyValue <> "" Then
                    wSheet.Cell(sKeyValue).Value = dicHeaderInfo(dicHeaderInfo.Keys(i))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' 帳票ベースシートに印刷データをセット
    ''' </summary>
    ''' <param name="wSheet">帳票に向け書き込むワークシートオブジェクト</param>
    ''' <param name="dRow">ワークシートに書き込むデータを持ったレコード</param>
    ''' <param name="dicDataRow">データレコード項目とシートのCell情報を保持したDiction</param>
    ''' <param name="iRow">データ行</param>
    ''' <param name="iNo">連番情報を設定した場合、連番データをシートにセット</param>
    ''' <remarks>
    ''' 　　dicDataRowの構造は次です。
    ''' 　　  [Key]             [Value]
    ''' 　　　Column部品名       DB項目キー
    ''' 　　　Column部品名       DB項目キー
    ''' 　　　…の順となります。KeyからCell情報、ValueからDBデータをそれぞれ取得するのです。</remarks>
    Public Sub SetDataRow(ByRef wSheet As IXLWorksheet, ByRef dRow As DataRow, ByRef dicDataRow As Dictionary(Of String, String), Optional iRow As Integer = -1, Optional iNo As Integer = 0, Optional sMoskmNum As String = "")
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  O : 書き込むワークシートオブジェクト
        '          ：dRow           -  I : 書き込みデータ情報
        '          ：dicDataRow     -  I : データ項目名とシートCell定義を保持したオブジェクト
        '          ：iRow           -  I : 書き込み行
        ' 機能説明 ：dicDataRowの持つ定義にしたがってデータレコードをシートに書き込む
        '           =>dicDataRowの構造は次のようになります。
        ' 　　　KeyからCell情報、ValueからDBデータの項目名を、wSheetからそれぞれ取得
        '-----------------------------------------------------------------------
        Dim sKeyValue As String

        ' Each entry maps a cell column (or a full address) to a data-column name. Entries whose
        ' data column is missing from the row fall through to the numbering branch below.
        For Each Column In dicDataRow.Keys
            ' Columns.Contains checks the table schema rather than the value, so a column that
            ' exists but holds no data is still written.
            If dRow.Table.Columns.Contains(dicDataRow(Column)) Then
                '指定項目がレコードにある場合
                sKeyValue = Column
                ' An iRow of -1 means the key already is a full address; gf_OrderSheetMake uses
                ' this form. Otherwise the row number is appended, e.g. "C" with row 12 becomes
                ' "C12".
                If iRow <> -1 Then
                    sKeyValue &= iRow
                End If
                ' The leading apostrophe makes Excel keep the value as text, so codes such as
                ' "007" keep their leading zeros.
                wSheet.Cell(sKeyValue).Value = "'" & dRow.Item(dicDataRow(Column))
                ' Only the column named by sMoskmNum is rewritten with the raw object, so Excel
                ' stores a number that formulas can sum. gf_Report_QuavelinNohinJuryoMake passes
                ' "lMoskmNum" here.
                If dicDataRow(Column) = sMoskmNum Then '数量の場合は数値にする
                    wSheet.Cell(sKeyValue).Value = dRow.Item(dicDataRow(Column))
                End If
            Else
                '指定項目がレコードにない場合
                '"iNo"指定はセット
                If dicDataRow(Column) = "iNo" And iNo > 0 Then
                    ' The pseudo column "iNo" writes the running number only when iNo is positive;
                    ' with the default 0 nothing is written.
                    wSheet.Cell(Column & iRow).Value = CStr(iNo)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' 改ページに応じてシートの追加と、前ページのPrint情報を設定
    ''' </summary>
    ''' <param name="wBook">Workbook</param>
    ''' <param name="wBaseSheet">ベースシート</param>
    ''' <param name="wSheet">書込み中のシート</param>
    ''' <param name="iSheetNo">挿入シート番号</param>
    ''' <remarks>
    ''' 　　シート追加の際、初期ページの情報をコピーして追加します。最初の一ページは
    ''' 　　旧書式通り、ベースシートに印字しています。これは同一行内の複数パターンを
    ''' 　　シート内に作成し、条件によって印字する部分を切り替えて利用している仕様に起因します。
    ''' 　　「NameXXX」と「NameYYY」のように一行に複数の異なる項目があり、条件によって
    ''' 　　出力する項目が変わる仕様です。
    ''' 　　また、改頁にともない、次ページを追加する場合、前ページの出力範囲を設定する必要があります。</remarks>
    Public Sub AddNewSheet(ByRef wBook As XLWorkbook, ByRef wBaseSheet As IXLWorksheet, ByRef wSheet As IXLWorksheet, ByRef iSheetNo As Integer)
        '-----------------------------------------------------------------------
        ' 引数     ：wBook      -  I : Workbook
        '          ：wBaseSheet -  I : ベースシート
        '          ：wSheet     -  O : 書込み中のシート
        '          ：iSheetNo  -  I/O: 挿入シート番号
        ' 機能説明 ：改ページに応じシートの追加と、前ページのPrint情報を設定
        '-----------------------------------------------------------------------
        wBaseSheet.CopyTo("Sheet" & iSheetNo)
        ' The CopyTo on the line above made a copy named "Sheet" & iSheetNo inside the same
        ' workbook. TryGetWorksheet hands that copy back through ByRef wSheet, so all writing goes
        ' to the copy and the base sheet stays an unfilled template for the following pages. The
        ' template must not already have sheets named Sheet1, Sheet2 and so on.
        wBook.TryGetWorksheet("Sheet" & iSheetNo, wSheet)      '追加シートをワークシートオブジェクトに代入
        ' After the call, iSheetNo is one past the last sheet created; after three pages it is 4.
        ' ls_Report_PrintAfterSetting depends on this and visits Sheet1 through Sheet(iSheetNo -
        ' 1).
        iSheetNo += 1

    End Sub
    ''' <summary>
    ''' 改ページに応じてシートの追加と、前ページのPrint情報を設定
    ''' </summary>
    ''' <param name="wNewPageBook">宇宙用新規ページWorkbook</param>
    ''' <param name="wbook">Workbook</param>
    ''' <param name="wSheet">書込み中のシート</param>
    ''' <param name="iSheetNo">挿入シート番号</param>
    ''' <remarks>
    ''' 　　シート追加の際、初期ページの情報をコピーして追加します。最初の一ページは
    ''' 　　旧書式通り、ベースシートに印字しています。これは同一行内の複数パターンを
    ''' 　　シート内に作成し、条件によって印字する部分を切り替えて利用している仕様に起因します。
    ''' 　　「NameXXX」と「NameYYY」のように一行に複数の異なる項目があり、条件によって
    ''' 　　出力する項目が変わる仕様です。
    ''' 　　また、改頁にともない、次ページを追加する場合、前ページの出力範囲を設定する必要があります。</remarks>
    Private Sub AddSouhuNohinNewSheet(ByRef wNewPageBook As XLWorkbook, ByRef wbook As XLWorkbook, ByRef wSheet As IXLWorksheet, ByRef iSheetNo As Integer)
        '-----------------------------------------------------------------------
        ' 引数     ：wNewPageBook -  I : 新規ページWorkbook
        '          ：wbook        -  I : Workbook
        '          ：wSheet       -  O : 書込み中のシート
        '          ：iSheetNo    -  I/O: 挿入シート番号
        ' 機能説明 ：改ページに応じシートの追加と、前ページのPrint情報を設定
        '-----------------------------------------------------------------------
        Dim wNewPageBaseSheet As IXLWorksheet = wNewPageBook.Worksheet(1)
        ' The copy comes from the first sheet of the second workbook, whatever its name, so
        ' continuation pages get a different layout from the group's first page. The second
        ' workbook is only read and is never saved.
        wNewPageBaseSheet.CopyTo(wbook, "Sheet" & iSheetNo)
        ' This uses the same naming as AddNewSheet, so sheets from both templates share one
        ' "SheetN" sequence and one counter.
        wbook.TryGetWorksheet("Sheet" & iSheetNo, wSheet)      '追加シートをワークシートオブジェクトに代入
        ' The shared counter keeps the sheet names unique across both templates and lets the
        ' print-area pass visit every sheet.
        iSheetNo += 1

    End Sub
    ''' <summary>
    ''' 印刷エリアの設定
    ''' </summary>
    ''' <param name="wBook">Workbook</param>
    ''' <param name="iSheetNum">シート数</param>
    ''' <param name="sPrintArea">印刷範囲</param>
    ''' <param name="sBaseSheetName">ベースシート名</param>
    ''' <remarks></remarks>
    Public Sub ls_Report_PrintAfterSetting(ByRef wBook As XLWorkbook, iSheetNum As Integer, sPrintArea As String, sBaseSheetName As String)
        '-----------------------------------------------------------------------
        ' 引数     ：wBook      -  I : Workbook
        ' 機能説明 ：印刷範囲の設定、並びにシート数に応じた後処理をする
        '-----------------------------------------------------------------------
        Dim wSheet As IXLWorksheet

        ' The loop visits every copy made with the counter the caller advanced. With no data rows
        ' the counter is still 1 and no sheet is visited. The base sheet is deleted after the
        ' loop, so this call must come after the last AddNewSheet, since every copy is made from
        ' that sheet.
        For i As Integer = 1 To iSheetNum - 1
            ' Worksheet(name) fails if a "SheetN" in the range does not exist, so the count passed
            ' in must match the sheets actually created.
            wSheet = wBook.Worksheet("Sheet" & CStr(i))

            ' Page-break preview makes the saved file open with the print layout visible. The
            ' print area added just below decides what lf_Report_ExcelToPDF exports, because that
            ' export honours print areas.
            wSheet.SheetView.View = XLSheetViewOptions.PageBreakPreview
            ' 改ページ後のシートの印刷範囲を再設定(追加シートは常にプリント範囲が初期化されている)
            wSheet.PageSetup.PrintAreas.Add(sPrintArea)
            '-----------------------------------------------------------------
        Next
        ' ベースシートの削除
        wBook.Worksheets.Delete(sBaseSheetName)

    End Sub
    ''' <summary>
    ''' 印刷エリアの設定(宇宙専用)
    ''' </summary>
    ''' <param name="wBook">Workbook</param>
    ''' <param name="iSheetNum">シート数</param>
    ''' <param name="sPrintArea">印刷範囲</param>
    ''' <param name="sNewPagePrintArea">2ページ目以降印刷範囲</param>
    ''' <param name="sBaseSheetName">ベースシート名</param>
    ''' <remarks></remarks>
    Private Sub ls_Report_SouhuNohinPrintAfterSetting(ByRef wBook As XLWorkbook, iSheetNum As Integer, sPrintArea As String, sNewPagePrintArea As String, sBaseSheetName As String)
        '-----------------------------------------------------------------------
        ' 引数     ：wBook      -  I : Workbook
        ' 機能説明 ：印刷範囲の設定、並びにシート数に応じた後処理をする
        '-----------------------------------------------------------------------
        Dim wSheet As IXLWorksheet
        ' These are the same title settings SetSouhuNohinHeaderRow uses, so header selection and
        ' print-area selection agree on which sheets are first pages.
        Dim sTitleName As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleName)
        Dim sTitleNameCell As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleNameCell)

        ' Sheet numbering follows the shared "SheetN" sequence, so sheets from both templates are
        ' visited in creation order.
        For i As Integer = 1 To iSheetNum - 1
            wSheet = wBook.Worksheet("Sheet" & CStr(i))

            ' First pages are found by their title text, not by position. Any sheet whose title
            ' cell matches gets sPrintArea, including the first sheet of each later group; every
            ' other sheet gets sNewPagePrintArea.
            wSheet.SheetView.View = XLSheetViewOptions.PageBreakPreview
            ' 1ページ目の場合
            If wSheet.Cell(sTitleNameCell).Value = sTitleName Then
                ' 改ページ後のシートの印刷範囲を再設定(追加シートは常にプリント範囲が初期化されている)
                wSheet.PageSetup.PrintAreas.Add(sPrintArea)
            Else
                ' 改ページ後のシートの印刷範囲を再設定(追加シートは常にプリント範囲が初期化されている)
                wSheet.PageSetup.PrintAreas.Add(sNewPagePrintArea)
            End If
        Next
        ' ベースシートの削除
        wBook.Worksheets.Delete(sBaseSheetName)

    End Sub

    ''' <summary>PDF関連の処理</summary>
    ''' <param name="sSaveExcelFileName">PDF出力するエクセルファイル名</param>
    ''' <param name="sConfigValue">コンフィグの処理タイミングが書いてある</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function PDFExport(sSaveExcelFileName As String, sConfigValue As String) As Boolean
        ' sOutputFolder is read from config only after the PDF has been produced.
        Dim sOutputFolder As String
        Dim sSavePDFFileName As String
        Dim sDestFile As String

        ' The result defaults to True, and only a failed conversion sets it False. Any setting
        ' other than "1" skips the whole block and returns True.
        PDFExport = True
        ' The comparison evaluates sConfigValue = "1" first and then compares that Boolean with
        ' True, so it is the same as testing for "1".
        If sConfigValue = "1" = True Then '保存後PDF出力する場合

            ' ChangeExtension keeps the folder and base name, e.g. "work\X.xlsx" becomes
            ' "work\X.pdf", so the PDF sits next to the saved workbook.
            sSavePDFFileName = System.IO.Path.ChangeExtension(sSaveExcelFileName, ".pdf")
            clsLog.info("PDFファイル名：" & sSavePDFFileName)
            'PDFファイルに出力する
            If Not lf_Report_ExcelToPDF(sSaveExcelFileName, sSavePDFFileName) Then
                clsLog.info("PDFファイルの出力に失敗")
                PDFExport = False
                ShowMessage("E", My.Resources.Msg_E_Print_Fail_PDFOutput, sSavePDFFileName)
                '------------------------------------------------------------------
            End If

            ' An empty folder setting means the PDF stays only in the work folder.
            sOutputFolder = gf_Config_Get(ConfigKeys.Report_OutputFolder)
            If sOutputFolder <> "" Then 'コンフィグに出力フォルダーの設定がある場合
                ' Only the PDF's file name is kept and appended to the configured folder, so the
                ' copy lands directly in that folder. The Excel file itself is not copied.
                sDestFile = gf_Path_EndsWith(sOutputFolder, "\") & System.IO.Path.GetFileName(sSavePDFFileName)
                clsLog.info("PDFをコピー：" & sDestFile)
                gf_File_Copy(sSavePDFFileName, sDestFile, True)
            End If
            '------------------------------------------------------------------
        End If


    End Function

    ''' <summary>
    ''' 改ページのチェックを行い、シートの頁数算出、金額、数量を合計する
    ''' </summary>
    ''' <param name="cMSD">請求書テンプレート書込み対象情報</param>
    ''' <returns>改ページ情報</returns>
    ''' <remarks></remarks>
    Public Function gf_Report_SeikyuCountPageAndSum(cMSD As clsDataTable) As List(Of Dictionary(Of String, String))
        '-----------------------------------------------------------------------
        ' 引数     ：cMSD          -  I: テンプレートに書込むレコード一覧
        ' 戻り値   ：戻り値       - 　　: 
        ' 機能説明 :改ページのチェックを行い、シートの頁数算出、金額、数量を合計
        '-----------------------------------------------------------------------
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow

        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        ' Despite the "s" prefix this is an Integer unit price; it multiplies the quantity
        ' whenever a row carries no price.
        Dim sTanka As Integer
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数

        ' These accumulators reset only when the break key changes, not when a sheet fills, so
        ' each list entry covers a whole group even if it spans several sheets.
        Dim sSumPrice As Integer = 0
        Dim sSumCount As Integer = 0
        Dim sSumKatamenCount As Integer = 0
        Dim sSumRyomenCount As Integer = 0
        Dim sSumKatamenMoskmNum As Integer = 0
        Dim sSumRyomenMoskmNum As Integer = 0
        Dim sPrice As String        '金額
        Dim sMoskmNum As String     '数量
        Dim sPrintSide As String
        Dim dicPageInfo As Dictionary(Of String, String)
        Dim lstPageSumInfo As New List(Of Dictionary(Of String, String))

        ' This must read the same break-key, row-range and unit-price settings as
        ' gf_Report_SeikyuMake, which indexes the returned list by group number. Different
        ' settings would shift the totals onto the wrong pages.
        SetRePageColumn(gf_Config_Get(ConfigKeys.ReportSeikyu_RePageColumn), lstRePageCol)
        iRowStart = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_RowEnd))
        sTanka = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_Tanka))
        ' Rows per sheet, e.g. RowStart 10 and RowEnd 39 give 30.
        iRowMax = iRowEnd - iRowStart + 1
        'データ書込みループ
        iRecKensu = 0
        iLineRecordCnt = 0

        ' Grouping follows the row order GetAllRows returns. A key value that reappears after a
        ' different one starts a new group, so rows should arrive sorted by the break keys.
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            ' Reaching the row limit only resets the line counter here; no totals entry is
            ' emitted, because entries are kept per group rather than per sheet.
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            ' The first row also resets the counter; CheckRePage returns False for it, so no empty
            ' entry is written ahead of the first group.
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                ' Saves the totals of the group that just ended, then resets them so the current
                ' row starts the next group.
                If bRePage Then
                    dicPageInfo = New Dictionary(Of String, String)
                    dicPageInfo.Add("SumPrice", CStr(sSumPrice))
                    dicPageInfo.Add("SumCount", CStr(sSumCount))
                    dicPageInfo.Add("SumKatamenCount", CStr(sSumKatamenCount))
                    dicPageInfo.Add("SumRyomenCount", CStr(sSumRyomenCount))
                    dicPageInfo.Add("SumKatamenMoskmNum", CStr(sSumKatamenMoskmNum))
                    dicPageInfo.Add("SumRyomenMoskmNum", CStr(sSumRyomenMoskmNum))
                    lstPageSumInfo.Add(dicPageInfo)

                    sSumPrice = 0
                    sSumCount = 0
                    sSumKatamenCount = 0
                    sSumRyomenCount = 0
                    sSumKatamenMoskmNum = 0
                    sSumRyomenMoskmNum = 0
                End If
                ' In this method the counter only mirrors the page split of gf_Report_SeikyuMake;
                ' none of the totals depend on it.
                iLineRecordCnt = 0
            End If
            sPrice = gf_DataRow_GetData(dRow, "lPrice")
            sMoskmNum = gf_DataRow_GetData(dRow, "lMoskmNum") '数量
            sPrintSide = gf_DataRow_GetData(dRow, "lPrintSide") '片面0、両面1
            ' A missing or zero price is rebuilt from the quantity: quantity × unit price, doubled
            ' for double-sided. For example, 100 at 3 gives 300 single-sided and 600 double-sided.
            ' This is the same formula gf_Report_SeikyuMake writes into the row.
            If sPrice = "" Or sPrice = "0" Then
                If sPrintSide = "0" Then
                    ' CInt needs lMoskmNum to be numeric text; an empty or non-numeric value
                    ' raises an exception that ends the count.
                    sSumPrice += CInt(sMoskmNum) * sTanka
                Else
                    sSumPrice += CInt(sMoskmNum) * sTanka * 2
                End If
            Else
                sSumPrice += CInt(sPrice)
            End If

            ' Only "0" counts as single-sided; any other value, including empty, is added to the
            ' double-sided totals.
            If sPrintSide = "0" Then
                sSumKatamenCount += 1
                sSumKatamenMoskmNum += CInt(sMoskmNum)
            Else
                sSumRyomenCount += 1
                sSumRyomenMoskmNum += CInt(sMoskmNum)
            End If

            ' SumCount is the number of rows in the group. The Make functions divide it by rows
            ' per sheet to get the group's sheet count.
            sSumCount += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next

        ' The last group is always appended after the loop, so the list holds one entry per group.
        ' With no rows at all it holds a single entry of zeros.
        dicPageInfo = New Dictionary(Of String, String)
        dicPageInfo.Add("SumPrice", CStr(sSumPrice))
        dicPageInfo.Add("SumCount", CStr(sSumCount))
        dicPageInfo.Add("SumKatamenCount", CStr(sSumKatamenCount))
        dicPageInfo.Add("SumRyomenCount", CStr(sSumRyomenCount))
        dicPageInfo.Add("SumKatamenMoskmNum", CStr(sSumKatamenMoskmNum))
        dicPageInfo.Add("SumRyomenMoskmNum", CStr(sSumRyomenMoskmNum))
        lstPageSumInfo.Add(dicPageInfo)

        Return lstPageSumInfo

    End Function

    ''' <summary>
    ''' 改ページのチェックを行い、シートの頁数算出、金額、数量を合計
    ''' </summary>
    ''' <param name="cMSD">請求書テンプレート書込み対象情報</param>
    ''' <param name="bNohin">納品用出力フラグ</param>
    ''' <returns>改ページ情報</returns>
    ''' <remarks></remarks>
    Public Function gf_Report_BelvorioNohinJuryoCountPage(cMSD As clsDataTable, bNohin As Boolean) As List(Of String)
        '-----------------------------------------------------------------------
        ' 引数     ：cMSD          -  I: テンプレートに書込むレコード一覧
        ' 戻り値   ：戻り値       - 　　: 
        ' 機能説明 :改ページのチェックを行い、シートの頁数算出、金額、数量を合計
        '-----------------------------------------------------------------------
        Dim lstRePageCol As New List(Of String)
        ' Builds page labels "n/m", one per printed sheet in sheet order, for the layout where a
        ' group's first sheet holds iRowMax1Page rows and each later sheet holds iRowMax2Page.
        ' bNohin selects the delivery row ranges instead of the Belvorio Juryo ones. The labels
        ' depend on how many rows each break-key group has.
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow

        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iRowMax1Page As Integer                '(1ページ目)１ページの最大行数
        Dim iRowMax2Page As Integer                '(2ページ以降)１ページの最大行数
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim lstPageCnt As New List(Of String)
        ' Despite its name, this counts rows in the current group; the page labels are derived
        ' from it.
        Dim iSumMoskmNum As Integer = 0 '行数合計

        Dim lstPage As New List(Of String)
        Dim iPageNo As Integer

        SetRePageColumn(gf_Config_Get(ConfigKeys.Report_RePageColumn), lstRePageCol)
        ' The True branch uses the SouhuNohin first-page range and the shared
        ' Report_RowStart/RowEnd for later sheets, matching gf_Report_BelvorioNohinMake. The False
        ' branch matches gf_Report_BelvorioJuryoMake.
        If bNohin Then
            '宇宙納品用の場合
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinRowStart))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinRowEnd))
            iRowMax1Page = iRowEnd - iRowStart + 1
            '1ページ目は最大行数が異なったり、合計欄を挿入しないといけないため
            '最大行数+1として処理します
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
            iRowMax2Page = iRowEnd - iRowStart + 1

        Else
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowStart1page))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowEnd1page))
            iRowMax1Page = iRowEnd - iRowStart + 1
            '1ページ目は最大行数が異なったり、合計欄を挿入しないといけないため
            '最大行数+1として処理します
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowStartFrom2pageOnward))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowEndFrom2pageOnward))
            iRowMax2Page = iRowEnd - iRowStart + 1
        End If

        'データ書込みループ
        iRecKensu = 0
        iLineRecordCnt = 0
        ' The labels depend only on each group's row count; iRowMax and iLineRecordCnt only follow
        ' the sheet changes and never feed into the labels.
        iRowMax = iRowMax1Page
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                If bRePage Then
                    ' Turns the finished group's row count into labels: subtract the first-page
                    ' capacity once, then the later capacity until nothing is left. Example:
                    ' capacities 20 and 30 with 45 rows give 45-20=25 for page 1 and 25-30=-5 for
                    ' page 2, so the labels are "1/2" and "2/2".
                    iPageNo = 0
                    lstPage.Clear()
                    ' Do...Loop Until always runs once, so every group gets at least the label
                    ' "1/1".
                    Do
                        If iPageNo = 0 Then
                            iSumMoskmNum -= iRowMax1Page
                        Else
                            iSumMoskmNum -= iRowMax2Page
                        End If
                        lstPage.Add(CStr(iPageNo + 1))
                        iPageNo += 1
                    Loop Until iSumMoskmNum <= 0
                    ' The total is appended in a second pass because it is known only after the
                    ' subtraction loop ends.
                    For i As Integer = 0 To lstPage.Count - 1
                        lstPage(i) &= "/" & iPageNo
                    Next
                    lstPageCnt.AddRange(lstPage)
                    iSumMoskmNum = 0
                    ' The next group starts again at the first-page capacity.
                    iRowMax = iRowMax1Page
                Else
                    '改ページではない場合(2ページ目以降の最大行数)
                    iRowMax = iRowMax2Page
                End If
                ' Whether or not the group changed, this row begins a fresh sheet, so the
                ' per-sheet row count restarts.
                iLineRecordCnt = 0
            End If
            ' Counting happens after any break handling, so the row that triggers a break is
            ' counted in the new group.
            iSumMoskmNum += 1

            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next

        ' Flushes the last group the same way. With no data rows the count is 0, and this still
        ' yields the single label "1/1".
        iPageNo = 0
        lstPage.Clear()
        Do
            If iPageNo = 0 Then
                iSumMoskmNum -= iRowMax1Page
            Else
                iSumMoskmNum -= iRowMax2Page
            End If
            lstPage.Add(CStr(iPageNo + 1))
            iPageNo += 1
        Loop Until iSumMoskmNum <= 0
        For i As Integer = 0 To lstPage.Count - 1
            lstPage(i) &= "/" & iPageNo
        Next
        lstPageCnt.AddRange(lstPage)
        Return lstPageCnt

    End Function
    ''' <summary>
    ''' 改ページのチェックを行い、シートの頁数算出、金額、数量を合計
    ''' </summary>
    ''' <param name="cMSD">請求書テンプレート書込み対象情報</param>
    ''' <returns>改ページ情報</returns>
    ''' <remarks></remarks>
    Public Function gf_Report_NohinJuryoCountPage(cMSD As clsDataTable) As List(Of String)
        '-----------------------------------------------------------------------
        ' 引数     ：cMSD          -  I: テンプレートに書込むレコード一覧
        ' 戻り値   ：戻り値       - 　　: 
        ' 機能説明 :改ページのチェックを行い、シートの頁数算出、金額、数量を合計
        '-----------------------------------------------------------------------
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow

        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iRowCount As Integer = 0               '改ページキー単位の行数
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim lstPageCnt As New List(Of String)

        Dim lstPage As New List(Of String)
        Dim iPageNo As Integer

        SetRePageColumn(gf_Config_Get(ConfigKeys.Report_RePageColumn), lstRePageCol)
        ' Must match the row range and break keys of gf_Report_NohinJuryoMake, which takes one
        ' label per sheet in this order.
        iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
        ' One capacity for every sheet, e.g. rows 12 to 36 give 25.
        iRowMax = iRowEnd - iRowStart + 1

        'データ書込みループ
        iRecKensu = 0
        iLineRecordCnt = 0
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                If bRePage Then
                    iPageNo = 0
                    lstPage.Clear()
                    Do
                        ' Subtracts one sheet's capacity per label. With 25 per sheet, 60 rows go
                        ' 35, 10, -15 for the labels "1/3", "2/3", "3/3"; exactly 25 rows reach 0
                        ' and give "1/1".
                        iRowCount -= iRowMax
                        lstPage.Add(CStr(iPageNo + 1))
                        iPageNo += 1
                    Loop Until iRowCount <= 0
                    For i As Integer = 0 To lstPage.Count - 1
                        lstPage(i) &= "/" & iPageNo
                    Next
                    lstPageCnt.AddRange(lstPage)
                    ' The count restarts for the group the current row opens.
                    iRowCount = 0
                End If
                iLineRecordCnt = 0
            End If
            ' The row is counted after any break handling, so the breaking row belongs to the new
            ' group.
            iRowCount += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next

        ' Flushes the last group; with no rows it still yields "1/1".
        iPageNo = 0
        lstPage.Clear()
        Do
            iRowCount -= iRowMax
            lstPage.Add(CStr(iPageNo + 1))
            iPageNo += 1
        Loop Until iRowCount <= 0
        For i As Integer = 0 To lstPage.Count - 1
            lstPage(i) &= "/" & iPageNo
        Next
        lstPageCnt.AddRange(lstPage)

        Return lstPageCnt

    End Function
    ''' <summary>
    ''' Writes an invoice from the template. lstPageSumInfo must come from
    ''' gf_Report_SeikyuCountPageAndSum over the same cMSD, one entry per break group in row order,
    ''' because it is read by group index as the pages are written.
    ''' </summary>
    Public Function gf_Report_SeikyuMake(sFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of Dictionary(Of String, String))) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I: Excelテンプレートファイル名
        '          ：cMSD              -  I: テンプレートに書込むレコード一覧
        '          ：dicHeaderInfo     -  I: ヘッダー項目のセル名とDB項目名のディクショナリ
        '          ：lstPageSumInfo    -  I: ページ_合計情報の一覧、print_area設定用
        ' 戻り値   ：True=OK,False=NG  -    : 
        ' 機能説明 :帳票テンプレートに書き込み、帳票を作成する
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow

        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iNoStart As Integer             'データ開始
        Dim sTanka As Integer
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim sMoskmNum As String     '数量

        Dim sPrice As String        '金額
        Dim sPageNo As String
        Dim dicPageInfo As Dictionary(Of String, String)
        Dim iPageNo As Integer
        Dim iSheetNo As Integer
        Dim sPrintSide As String '片面0、両面1
        Dim bRet As Boolean = True

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '変数定義 -----------------------------------------------------------------------
        clsLog.info("EXCEL関連オブジェクト変数宣言終了")
        ' These objects are set by OpenReportTemplate and AddNewSheet through ByRef; wSheet stays
        ' Nothing until the first row opens Sheet1.
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        iPageNo = 0
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.ReportSeikyu_BaseSheetName), wBook, wBaseSheet) Then
            ' Jumps past all writing and saving to the shared return at the end of the function.
            Goto Exit_Function
        End If
        clsLog.info("帳票テンプレートオープン終了")

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_ColumnMax)), ConfigKeys.ReportSeikyu_Column, ConfigKeys.ReportSeikyu_ColumnDBName)
        ' The detail map now pairs cell column letters with data columns; SetDataRow appends the
        ' row number to each letter.
        SetRePageColumn(gf_Config_Get(ConfigKeys.ReportSeikyu_RePageColumn), lstRePageCol)
        iRowStart = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_RowEnd))
        ' The unit price here must equal the one the count function used, or rebuilt prices and
        ' page totals will disagree.
        sTanka = CInt(gf_Config_Get(ConfigKeys.ReportSeikyu_Tanka))
        ' Rows per sheet; it is also the divisor in the "k/n" page labels below.
        iRowMax = iRowEnd - iRowStart + 1
        iRecKensu = 0
        iLineRecordCnt = 0
        ' Sheet numbering starts at 1, so the first copy is named "Sheet1".
        iSheetNo = 1

        clsLog.info("ローカル変数宣言、コンフィグ情報取得完了")
        'データ書込みループ
        Dim iOutPutSumCount As Integer = 0
        ' iOutPutSumCount counts the sheets written so far in the current group and supplies the k
        ' in the "k/n" footer label.
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                '===改ページ & ページ計算
                dicPageInfo = lstPageSumInfo(iPageNo)
                ' Closes the sheet being left on every sheet change except the first row. It
                ' writes the group totals with flag "0" and a label such as "2/3" when SumCount is
                ' 70 and there are 30 rows per sheet, since Ceiling(70/30) = 3.
                If iRecKensu <> 0 Then
                    sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
                    ' If the group also changes, the block below rewrites the same cells with flag
                    ' "1", so only the last sheet of a group ends with "1".
                    gf_Seikyu_OutputSum(wSheet, dicPageInfo, False, sPageNo)
                End If
                If bRePage Then
                    'ページ変わりの場合sPageNoの事前計算
                    iPageNo += 1
                    ' dicPageInfo still holds the ending group's entry, fetched before iPageNo was
                    ' incremented, so the label and totals belong to the group being closed.
                    sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
                    gf_Seikyu_OutputSum(wSheet, dicPageInfo, True, sPageNo)
                    ' The sheet count restarts, and the increment after AddNewSheet makes the new
                    ' sheet number 1 of its group.
                    iOutPutSumCount = 0
                End If
                iLineRecordCnt = 0
                ' Detail rows restart at the configured first row on each new sheet.
                iNoStart = iRowStart
                ' The header is written on every copy, because each sheet starts from the unfilled
                ' base sheet.
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                SetHeaderRow(wSheet, dicHeaderInfo)
                iOutPutSumCount += 1
            End If
            ' Price, quantity and side are read as text for the rebuild below.
            sPrice = gf_DataRow_GetData(dRow, "lPrice") '金額
            sMoskmNum = gf_DataRow_GetData(dRow, "lMoskmNum") '数量
            sPrintSide = gf_DataRow_GetData(dRow, "lPrintSide") '片面0、両面1
            ' A missing or zero price is rebuilt as quantity × unit price, doubled for
            ' double-sided. For example, 50 at 4 gives 200 single-sided and 400 double-sided. The
            ' result is stored in the DataRow itself, so the table passed in is changed and the
            ' rebuilt price is what SetDataRow prints.
            If sPrice = "" Or sPrice = "0" Then
                If sPrintSide = "0" Then
                    dRow.Item("lPrice") = CInt(sMoskmNum) * sTanka
                Else
                    dRow.Item("lPrice") = CInt(sMoskmNum) * sTanka * 2
                End If
            End If
            ' iNoStart is the sheet row for this record; SetDataRow appends it to each column
            ' letter in the map.
            SetDataRow(wSheet, dRow, dicDataRow, iNoStart)
            iNoStart += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next
        clsLog.info("帳票明細データ生成完了")

        ' After the loop, iPageNo points at the last group. Its totals go on the last sheet with
        ' flag "1" and that sheet's label.
        dicPageInfo = lstPageSumInfo(iPageNo)
        sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
        gf_Seikyu_OutputSum(wSheet, dicPageInfo, True, sPageNo)
        clsLog.info("最終ページに合計をセット終了")
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.ReportSeikyu_PrintArea), gf_Config_Get(ConfigKeys.ReportSeikyu_BaseSheetName))
        ' The workbook now holds only the filled "SheetN" copies, because the base sheet was
        ' deleted after the print areas were set.
        clsLog.info("シート数分シートの共通設定終了")
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        ' The name is the work folder, a 14-digit timestamp down to the second, and the template's
        ' file name, so two runs of the same template within one second get the same name.
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        ' SaveAs writes the filled workbook under the new name; that saved copy is what PDFExport
        ' converts.
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        'PDF関連処理
        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.ReportSeikyu_PDFExport)) Then
            ' A PDF failure makes the function return False, but the Excel file has already been
            ' saved.
            bRet = False
        End If

        clsLog.info("E N D")
        ' This label is the target of the early exit taken when the template cannot be opened.
        Exit_Function:
        Return bRet
    End Function
    ''' <summary>
    ''' Prints one address label per distinct delivery address. Labels fill sheet rows from
    ''' iStartPosition on the first sheet, and each later sheet starts at the top of the configured
    ''' range.
    ''' </summary>
    Public Function gf_Report_LabelMake(sFileName As String, cMSD As clsDataTable, iStartPosition As Integer) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I: Excelテンプレートファイル名
        '          ：cMSD              -  I: テンプレートに書込むレコード一覧
        '          ：iStartPosition    -  I: ラベル開始行
        ' 機能説明 :帳票テンプレートに書き込み、帳票を作成する
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim dRow As DataRow
        Dim iRow As Integer
        Dim bRet As Boolean = True
        Dim iSheetNo As Integer

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '変数定義 -----------------------------------------------------------------------
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Label_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Label_ColumnMax)), ConfigKeys.Label_Column, ConfigKeys.Label_ColumnDBName)

        Dim lstOutputAddress As New List(Of String)
        Dim sAddressKey As String
        ' The label area is the row range from RowStart to RowEnd, with one label per row.
        iRowStart = CInt(gf_Config_Get(ConfigKeys.Label_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Label_RowEnd))
        iLineRecordCnt = 0
        iSheetNo = 1
        ' iStartPosition is the 1-based label position on the first sheet, so a partly used label
        ' sheet can be printed on again. For example, RowStart 5 and position 3 start at row 7.
        iRow = iRowStart + iStartPosition - 1

        'データ書込みループ
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' The key joins eight address fields with tabs, so "AB" + "C" and "A" + "BC" stay
            ' distinct.
            sAddressKey = ""
            sAddressKey &= dRow("sHaisoID")
            sAddressKey &= vbTab & dRow("sHaisoName")
            sAddressKey &= vbTab & dRow("sHaisoSendName")
            sAddressKey &= vbTab & dRow("sHaisoYubin")
            sAddressKey &= vbTab & dRow("sHaisoAdd1")
            sAddressKey &= vbTab & dRow("sHaisoAdd2")
            sAddressKey &= vbTab & dRow("sHaisoAdd3")
            sAddressKey &= vbTab & dRow("sHaisoContact")

            '直前と同じデータの場合
            If lstOutputAddress.Contains(sAddressKey) = True Then
                ' lstOutputAddress holds every address printed so far in this run, so an address
                ' that shows up again anywhere later is skipped as well, not only one that repeats
                ' on the next row.
                Continue For
            End If
            lstOutputAddress.Add(sAddressKey)

            ' 改ページの処理を行う
            bValueSet = False
            ' Past the last label row, the label goes to the top row of a new sheet.
            If iRow > iRowEnd Then
                bValueSet = True
                ' A start position beyond the range wraps the first label to the top, because both
                ' conditions then open the same first sheet.
                iRow = iRowStart
            End If
            ' The first label always opens Sheet1, even when it does not start at the top row.
            If iLineRecordCnt = 0 Then bValueSet = True

            If bValueSet Then
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
            End If
            ' SetDataRow appends iRow to each column letter, placing the whole label on one sheet
            ' row.
            SetDataRow(wSheet, dRow, dicDataRow, iRow)
            iRow += 1 'シートの行数
            iLineRecordCnt += 1 'データの行数
        Next
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Label_PrintArea), gf_Config_Get(ConfigKeys.Label_BaseSheetName))
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Label_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet
    End Function
    ''' <summary>
    ''' A label variant keyed on company name, delivery ID and three address lines. It skips rows
    ''' without an ID and refuses to save when nothing was printed.
    ''' </summary>
    Public Function gf_Report_LabelMake_ZenlaFen(sFileName As String, cMSD As clsDataTable, iStartPosition As Integer) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I: Excelテンプレートファイル名
        '          ：cMSD              -  I: テンプレートに書込むレコード一覧
        '          ：iStartPosition    -  I: ラベル開始行
        ' 機能説明 :帳票テンプレートに書き込み、帳票を作成する
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim dRow As DataRow
        Dim iRow As Integer
        Dim bRet As Boolean = True
        Dim iSheetNo As Integer
        Dim bOutput As Boolean = False

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '変数定義 -----------------------------------------------------------------------
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Label_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Label_ColumnMax)), ConfigKeys.Label_Column, ConfigKeys.Label_ColumnDBName)

        iRowStart = CInt(gf_Config_Get(ConfigKeys.Label_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Label_RowEnd))
        iLineRecordCnt = 0
        iSheetNo = 1
        ' As in gf_Report_LabelMake, iStartPosition shifts the first label within the first sheet.
        iRow = iRowStart + iStartPosition - 1

        'データ書込みループ
        Dim lstOutputAddress As New List(Of String)
        Dim sAddressKey As String = ""
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            sAddressKey = ""
            ' Rows with an empty sHaisoID produce no key and are skipped below; only rows with an
            ' ID become labels.
            If dRow("sHaisoID") <> "" Then
                sAddressKey &= dRow("sMoskmKaisyaNm")
                sAddressKey &= vbTab & dRow("sHaisoID")
                sAddressKey &= vbTab & dRow("sHaisoAdd1")
                sAddressKey &= vbTab & dRow("sHaisoAdd2")
                sAddressKey &= vbTab & dRow("sHaisoAdd3")
            End If

            '出力対象が無い行の場合
            If sAddressKey = "" Then
                ' Rows left with an empty key are skipped here, so they never count toward
                ' bOutput.
                Continue For
            End If

            '直前と同じデータの場合
            If lstOutputAddress.Contains(sAddressKey) = True Then
                ' Deduplication covers the whole run, not only adjacent rows.
                Continue For
            End If
            lstOutputAddress.Add(sAddressKey)

            bValueSet = False
            ' Sheet overflow is handled the same way as in gf_Report_LabelMake.
            If iRow > iRowEnd Then
                bValueSet = True
                iRow = iRowStart
            End If
            If iLineRecordCnt = 0 Then bValueSet = True

            If bValueSet Then
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
            End If
            SetDataRow(wSheet, dRow, dicDataRow, iRow)
            iRow += 1 'シートの行数
            iLineRecordCnt += 1 'データの行数
            ' bOutput records that at least one label was written; the check after the loop
            ' depends on it.
            bOutput = True
        Next

        ' When no labels were written, the function shows a message and returns False without
        ' setting print areas, saving or exporting.
        If bOutput = False Then
            'データなしエラー
            bRet = False
            ShowMessage("E", "ラベル印刷に必要な配送先データが1件もないため出力を中止します。", "")
            Goto Exit_Function
        End If

        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Label_PrintArea), gf_Config_Get(ConfigKeys.Label_BaseSheetName))
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Label_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet
    End Function
    ''' <summary>
    ''' A label variant whose duplicate test uses sBunrui1Name instead of the address for rows that
    ''' have a name but no delivery ID.
    ''' </summary>
    Public Function gf_Report_LabelMake_Galnofen(sFileName As String, cMSD As clsDataTable, iStartPosition As Integer) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I: Excelテンプレートファイル名
        '          ：cMSD              -  I: テンプレートに書込むレコード一覧
        '          ：iStartPosition    -  I: ラベル開始行
        ' 機能説明 :帳票テンプレートに書き込み、帳票を作成する
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim dRow As DataRow
        Dim iRow As Integer
        Dim bRet As Boolean = True
        Dim iSheetNo As Integer
        Dim bOutput As Boolean = False

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '変数定義 -----------------------------------------------------------------------
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.LabelGalnofen_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.LabelGalnofen_ColumnMax)), ConfigKeys.LabelGalnofen_Column, ConfigKeys.LabelGalnofen_ColumnDBName)

        iRowStart = CInt(gf_Config_Get(ConfigKeys.LabelGalnofen_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.LabelGalnofen_RowEnd))
        iLineRecordCnt = 0
        iSheetNo = 1
        ' The start position works as in the other label functions.
        iRow = iRowStart + iStartPosition - 1

        'データ書込みループ
        Dim sAddressKey As String
        Dim lstOutputAddress As New List(Of String)
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            sAddressKey = dRow("sHaisoID")
            ' These fields are joined without a separator, so the key only needs to be empty or
            ' non-empty for the test below and unique enough for deduplication.
            sAddressKey &= dRow("sHaisoName")
            sAddressKey &= dRow("sHaisoSendName")
            sAddressKey &= dRow("sHaisoYubin")
            sAddressKey &= dRow("sHaisoAdd1")
            sAddressKey &= dRow("sHaisoAdd2")
            sAddressKey &= dRow("sHaisoAdd3")
            sAddressKey &= dRow("sHaisoContact")

            '出力対象が無い行の場合
            If sAddressKey = "" Then
                ' A row whose eight fields are all empty produces no label.
                Continue For
            End If

            ' For a row with a name but no ID, the key is replaced by sBunrui1Name, so only one
            ' label is printed per sBunrui1Name value among such rows. These keys share one list
            ' with the address keys.
            If dRow("sHaisoID") = "" And dRow("sHaisoName") <> "" Then
                '出力対象が事業所

                sAddressKey = dRow("sBunrui1Name")
            End If

            '直前と同じデータの場合
            If lstOutputAddress.Contains(sAddressKey) = True Then
                ' Deduplication spans the whole run.
                Continue For
            End If
            lstOutputAddress.Add(sAddressKey)

            bValueSet = False
            ' Sheet overflow is handled the same way as in the other label functions.
            If iRow > iRowEnd Then
                bValueSet = True
                iRow = iRowStart
            End If
            If iLineRecordCnt = 0 Then bValueSet = True

            If bValueSet Then
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
            End If
            SetDataRow(wSheet, dRow, dicDataRow, iRow)
            iRow += 1 'シートの行数
            iLineRecordCnt += 1 'データの行数
            ' Marks that at least one label was written.
            bOutput = True
        Next

        ' When nothing was printed, the function shows the message and returns False without
        ' saving.
        If bOutput = False Then
            'データなしエラー
            bRet = False
            ShowMessage("E", "ラベル印刷に必要な配送先データが1件もないため出力を中止します。", "")
            Goto Exit_Function
        End If

        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.LabelGalnofen_PrintArea), gf_Config_Get(ConfigKeys.LabelGalnofen_BaseSheetName))
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.LabelGalnofen_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet
    End Function

    ''' <summary>
    ''' Writes one invoice sheet's footer from a gf_Report_SeikyuCountPageAndSum entry: price total,
    ''' row count, a "1"/"0" flag telling the template whether to show totals, and the "k/n" page
    ''' label. Every value is prefixed with an apostrophe, so each is stored as text.
    ''' </summary>
    Private Sub gf_Seikyu_OutputSum(ByRef wSheet As IXLWorksheet, ByRef dcPageSumInfo As Dictionary(Of String, String), bSumOutput As Boolean, sFooterPageNo As String)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet            -  I: 書き込み先シート
        '          ：dcPageSumInfo    -  I: 頁計と出力対象項目へのパス
        '          ：bSumOutput       -  I: 合計欄を出力するか
        '          ：sFooterPageNo    -  I: ページ番号
        ' 機能説明 :合計行を出力する
        '-----------------------------------------------------------------------       
        Dim sColSumPrice As String
        Dim sColSumCount As String
        Dim sColSumOutput As String
        Dim sFooterPageCount As String

        ' Every target cell is a full address read from config.
        sColSumPrice = gf_Config_Get(ConfigKeys.ReportSeikyu_ColumnSumPrice)
        sColSumCount = gf_Config_Get(ConfigKeys.ReportSeikyu_ColumnSumCount)
        sColSumOutput = gf_Config_Get(ConfigKeys.ReportSeikyu_ColumnSumOutput)
        sFooterPageCount = gf_Config_Get(ConfigKeys.ReportSeikyu_PageCount)
        Dim iSumCount As String = dcPageSumInfo("SumCount")

        wSheet.Cell(sColSumPrice).Value = "'" & dcPageSumInfo("SumPrice")
        wSheet.Cell(sColSumCount).Value = "'" & dcPageSumInfo("SumCount")
        ' IIf turns bSumOutput into "1" or "0". gf_Report_SeikyuMake leaves "1" only on each
        ' group's last sheet.
        wSheet.Cell(sColSumOutput).Value = "'" & IIf(bSumOutput, "1", "0")
        wSheet.Cell(sFooterPageCount).Value = "'" & sFooterPageNo
    End Sub

    ''' <summary>
    ''' Writes a register-style report with the same paging and footer pattern as
    ''' gf_Report_SeikyuMake, but without rebuilding prices. It reads SumCount and the single- and
    ''' double-sided totals from lstPageSumInfo by group. In this file only
    ''' gf_Report_SeikyuCountPageAndSum produces entries with those keys, and it groups by
    ''' ReportSeikyu_RePageColumn, so the entries line up only if that setting groups rows the same
    ''' way as ReportMeishiDaicho_RePageColumn.
    ''' </summary>
    Public Function gf_Report_MeishiDaichoMake(sFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of Dictionary(Of String, String))) As Boolean
        '-----------------------------------------------------------------------
        ' 引数     ：sFileName         -  I: Excelテンプレートファイル名
        '          ：cMSD              -  I: テンプレートに書込むレコード一覧
        '          ：dicHeaderInfo     -  I: ヘッダー項目のセル名とDB項目名のディクショナリ
        '          ：lstPageSumInfo    -  I: ページ_合計情報の一覧、print_area設定用
        ' 戻り値   ：True=OK,False=NG  -    : 
        ' 機能説明 :帳票テンプレートに書き込み、帳票を作成する
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow
        Dim dicPageInfo As Dictionary(Of String, String)
        Dim iPageNo As Integer
        Dim iSheetNo As Integer
        Dim sPageNo As String
        Dim bRet As Boolean = True

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '変数定義 -----------------------------------------------------------------------
        clsLog.info("EXCEL関連オブジェクト変数宣言終了")
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        iPageNo = 0
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.ReportMeishiDaicho_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If
        clsLog.info("帳票テンプレートオープン終了")

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnMax)), ConfigKeys.ReportMeishiDaicho_Column, ConfigKeys.ReportMeishiDaicho_ColumnDBName)
        ' The break keys come from the MeishiDaicho settings, while the sheet count in each label
        ' is derived from the entry's SumCount.
        SetRePageColumn(gf_Config_Get(ConfigKeys.ReportMeishiDaicho_RePageColumn), lstRePageCol)

        Dim iRowStart As Integer        'データ行開始
        Dim iRowEnd As Integer      'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iNoStart As Integer
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数

        iRowStart = CInt(gf_Config_Get(ConfigKeys.ReportMeishiDaicho_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.ReportMeishiDaicho_RowEnd))
        ' Rows per sheet for this layout; it divides SumCount in the page labels below.
        iRowMax = iRowEnd - iRowStart + 1
        iRecKensu = 0
        iLineRecordCnt = 0
        iSheetNo = 1
        clsLog.info("ローカル変数宣言、コンフィグ情報取得完了")
        'データ書込みループ
        Dim iOutPutSumCount As Integer = 0
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                '===改ページ & ページ計算
                dicPageInfo = lstPageSumInfo(iPageNo)
                ' Closes the sheet being left with flag "0"; on a group change the block below
                ' rewrites the same cells with flag "1".
                If iRecKensu <> 0 Then
                    sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
                    gf_MeishiDaicho_OutputSum(wSheet, dicPageInfo, False, sPageNo)
                End If
                If bRePage Then
                    'ページ変わりの場合sPageNoの事前計算
                    iPageNo += 1
                    ' The label uses the ending group's entry, because dicPageInfo was fetched
                    ' before the increment.
                    sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
                    gf_MeishiDaicho_OutputSum(wSheet, dicPageInfo, True, sPageNo)
                    iOutPutSumCount = 0
                End If
                iLineRecordCnt = 0
                iNoStart = iRowStart
                ' Each new sheet is a fresh copy of the base sheet with the header written again.
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                SetHeaderRow(wSheet, dicHeaderInfo)
                iOutPutSumCount += 1
            End If

            ' iNoStart is the sheet row for this record.
            SetDataRow(wSheet, dRow, dicDataRow, iNoStart)
            iNoStart += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next
        clsLog.info("帳票明細データ生成完了")

        ' The last group's totals go on the last sheet with flag "1".
        dicPageInfo = lstPageSumInfo(iPageNo)
        sPageNo = iOutPutSumCount & "/" & Math.Ceiling(CInt(dicPageInfo("SumCount")) / iRowMax)
        gf_MeishiDaicho_OutputSum(wSheet, dicPageInfo, True, sPageNo)
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.ReportMeishiDaicho_PrintArea), gf_Config_Get(ConfigKeys.ReportMeishiDaicho_BaseSheetName))
        clsLog.info("シート数分シートの共通設定終了")
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.ReportMeishiDaicho_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet
    End Function
    ''' <summary>
    ''' Writes one register sheet's footer: row count, single- and double-sided counts and
    ''' quantities, the totals flag and the page label, each stored as text because of the
    ''' apostrophe prefix.
    ''' </summary>
    Private Sub gf_MeishiDaicho_OutputSum(ByRef wSheet As IXLWorksheet, ByRef dcPageSumInfo As Dictionary(Of String, String), bSumOutput As Boolean, sFooterPageNo As String)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet            -  I: 書き込み先シート
        '          ：dcPageSumInfo    -  I: 頁計と出力対象項目へのパス
        '          ：bSumOutput       -  I: 合計欄を出力するか
        '          ：sFooterPageNo    -  I: ページ番号
        ' 機能説明 :合計行を出力する
        '-----------------------------------------------------------------------       
        Dim sColSumCount As String
        Dim sColSumKatamenCount As String
        Dim sColSumRyomenCount As String
        Dim sColSumKatamenMoskmnum As String
        Dim sColSumRyomenMoskmnum As String
        Dim sColSumOutput As String
        Dim sFooterPageCount As String

        sColSumCount = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumCount)
        sColSumKatamenCount = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumKatamenCount)
        sColSumRyomenCount = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumRyomenCount)
        sColSumKatamenMoskmnum = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumKatamenMoskmNum)
        sColSumRyomenMoskmnum = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumRyomenMoskmNum)
        sColSumOutput = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ColumnSumOutput)
        sFooterPageCount = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_PageCount)

        ' The dictionary keys read here are exactly those gf_Report_SeikyuCountPageAndSum adds; a
        ' missing key raises an exception.
        wSheet.Cell(sColSumCount).Value = "'" & dcPageSumInfo("SumCount")
        wSheet.Cell(sColSumKatamenCount).Value = "'" & dcPageSumInfo("SumKatamenCount")
        wSheet.Cell(sColSumRyomenCount).Value = "'" & dcPageSumInfo("SumRyomenCount")
        wSheet.Cell(sColSumKatamenMoskmnum).Value = "'" & dcPageSumInfo("SumKatamenMoskmNum")
        wSheet.Cell(sColSumRyomenMoskmnum).Value = "'" & dcPageSumInfo("SumRyomenMoskmNum")
        wSheet.Cell(sColSumOutput).Value = "'" & IIf(bSumOutput, "1", "0")
        wSheet.Cell(sFooterPageCount).Value = "'" & sFooterPageNo
    End Sub

    ''' <summary>
    ''' Delivery or receipt slip with a quantity total at the end of each group and a "n/m" label on
    ''' each sheet. lstPageSumInfo must be the list from gf_Report_NohinJuryoCountPage, one label
    ''' per sheet in order.
    ''' </summary>
    Public Function gf_Report_NohinJuryoMake(sFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 機能説明 :納品書、合計書の作成
        '          
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook = Nothing
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow
        Dim iSheetNo As Integer
        Dim bRet As Boolean = True
        Dim iPageNo As Integer = 0

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If
        clsLog.info("帳票テンプレートオープン終了")

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_Column, ConfigKeys.Report_ColumnDBName)
        SetRePageColumn(gf_Config_Get(ConfigKeys.Report_RePageColumn), lstRePageCol)

        Dim iRowStart As Integer        'データ行開始
        Dim iRowEnd As Integer      'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iNoStart As Integer
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim JuryoRowPositionVal As String

        iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
        ' The cell that receives each sheet's page label; an empty setting turns labels off
        ' entirely.
        JuryoRowPositionVal = gf_Config_Get(ConfigKeys.Report_NohinJuryoColumnPageCount)
        iRowMax = iRowEnd - iRowStart + 1
        iRecKensu = 0
        iLineRecordCnt = 0
        iSheetNo = 1
        Dim iSumMoskmNum As Integer = 0
        clsLog.info("ローカル変数宣言、コンフィグ情報取得完了")
        'データ書込みループ
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                If bRePage Then '前のページを計上
                    ' The quantity total goes in the row just below the data area, e.g. row 41
                    ' when RowEnd is 40, and only on a group's last sheet. Sheets that close
                    ' because they filled up get no total row.
                    gf_Report_OutputSum(wSheet, iRowEnd + 1, iSumMoskmNum)
                    iSumMoskmNum = 0
                End If
                ' The label is written when leaving a sheet, and iPageNo moves one per sheet. A
                ' label list shorter than the number of sheets raises an index exception.
                If iRecKensu <> 0 Then
                    If JuryoRowPositionVal <> "" = True Then
                        wSheet.Cell(JuryoRowPositionVal).Value = "'" & lstPageSumInfo(iPageNo)
                        iPageNo += 1
                    End If
                End If
                iLineRecordCnt = 0
                iNoStart = iRowStart
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                SetHeaderRow(wSheet, dicHeaderInfo)
            End If
            SetDataRow(wSheet, dRow, dicDataRow, iNoStart)
            ' Blank quantities are left out of the total; non-blank text must be numeric for CInt.
            If dRow.Item("lMoskmNum").ToString <> "" Then
                iSumMoskmNum += CInt(dRow.Item("lMoskmNum"))
            End If
            iNoStart += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next
        clsLog.info("帳票明細データ生成完了")
        ' The last sheet always gets the final group's total and, if enabled, the last label.
        gf_Report_OutputSum(wSheet, iRowEnd + 1, iSumMoskmNum)
        If JuryoRowPositionVal <> "" = True Then
            wSheet.Cell(JuryoRowPositionVal).Value = "'" & lstPageSumInfo(iPageNo)
        End If

        clsLog.info("最終ページに合計をセット終了")
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Report_PrintArea), gf_Config_Get(ConfigKeys.Report_BaseSheetName))
        clsLog.info("シート数分シートの共通設定終了")
        'EXCELに保存する-----------------------------------------------------------------
        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Report_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet

    End Function

    ''' <summary>
    ''' シートへの合計行の書き込み
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="iSumRow"></param>
    ''' <param name="iSumMoskmNum"></param>
    ''' <remarks></remarks>
    Public Sub gf_Report_OutputSum(ByRef wSheet As IXLWorksheet, iSumRow As Integer, iSumMoskmNum As Integer, Optional bQuavelin As Boolean = False)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  I: 書込み対象シート
        '          ：iSumRow        -  I: 書込み行
        '          ：iSumMoskmNum   -  I: 数量
        ' 機能説明 :印刷_データファイルの作成
        '           シート最終行への合計の書込み
        '-----------------------------------------------------------------------
        Dim sColSumTitle As String
        ' Writes the total row at iSumRow: the caption "合計", the quantity sum, and an empty
        ' bordered right cell. Each cell setting may be empty (skipped) or a comma list of
        ' columns. bQuavelin switches to the Quavelin column settings.
        Dim sColSum As String
        Dim sColSumRight As String

        ' These shared cell settings are replaced below when bQuavelin is set.
        sColSumTitle = gf_Config_Get(ConfigKeys.Report_ColumnSumTitle)
        sColSum = gf_Config_Get(ConfigKeys.Report_ColumnSum)
        sColSumRight = gf_Config_Get(ConfigKeys.Report_ColumnSumRight)
        ' Only debug logging; the chosen settings are logged below for tracing which cells receive
        ' the totals.
        clsLog.Debug("bQuavelin=" & bQuavelin, Nothing)
        '宇宙の場合
        If bQuavelin Then
            sColSumTitle = gf_Config_Get(ConfigKeys.Report_BenrinetColumnSumTitle)
            sColSum = gf_Config_Get(ConfigKeys.Report_BenrinetColumnSum)
            sColSumRight = gf_Config_Get(ConfigKeys.Report_BenrinetColumnSumRight)
        End If

        clsLog.Debug("sColSumTitle=" & sColSumTitle, Nothing)
        clsLog.Debug("sColSum=" & sColSum, Nothing)
        clsLog.Debug("sColSumRight=" & sColSumRight, Nothing)
        ' Each call appends iSumRow to the column letters, so the settings hold letters rather
        ' than full addresses.
        If sColSumTitle <> "" Then
            gf_Report_OutputCell(wSheet, sColSumTitle, iSumRow, "合計")
        End If
        If sColSum <> "" Then
            gf_Report_OutputCell(wSheet, sColSum, iSumRow, CStr(iSumMoskmNum))
        End If
        If sColSumRight <> "" Then
            gf_Report_OutputCell(wSheet, sColSumRight, iSumRow, "")
        End If

    End Sub
    ''' <summary>
    ''' シートへの文字列の書き込み
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="sColumn"></param>
    ''' <param name="iSumRow"></param>
    ''' <remarks></remarks>
    Public Sub gf_Report_OutputCell(ByRef wSheet As IXLWorksheet, sColumn As String, iSumRow As Integer, sValue As String)

        Dim sColX() As String
        Dim sKeyValue As String
        Dim iMaxRowSum As Integer
        Dim i As Integer

        'カラム情報を展開する（‘’区切り)
        If sColumn.Contains(",") = True Then
            ' For a comma list such as "B,C,D" with row 41, the value goes only into B41, and B41,
            ' C41 and D41 each get a thin outside border. No cells are merged.
            sColX = sColumn.Split(","c)
            sKeyValue = sColX(0) & iSumRow
            wSheet.Cell(sKeyValue).Value = sValue
            iMaxRowSum = sColX.Count - 1
            For i = 0 To iMaxRowSum
                sKeyValue = sColX(i) & iSumRow
                wSheet.Cell(sKeyValue).Style.Border.OutsideBorder = XLBorderStyleValues.Thin
            Next
        Else
            ' A single column gets shrink-to-fit before the value, so a long caption or total
            ' stays inside the cell, plus a thin outside border.
            sKeyValue = sColumn & iSumRow
            wSheet.Cell(sKeyValue).Style.Alignment.ShrinkToFit = True
            wSheet.Cell(sKeyValue).Value = sValue
            wSheet.Cell(sKeyValue).Style.Border.OutsideBorder = XLBorderStyleValues.Thin
        End If

    End Sub
    ''' <summary>
    ''' シートへの必要なら合計行の書き込み(宇宙)
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="iSumRow"></param>
    ''' <param name="iSumMoskmNum"></param>
    ''' <remarks></remarks>
    Public Sub gf_Report_BelvorioNohinOutputSum(ByRef wSheet As IXLWorksheet, iSumRow As Integer, iSumMoskmNum As Integer)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  I: 書込み対象シート
        '          ：iSumRow        -  I: 書込み行
        '          ：iSumMoskmNum   -  I: 数量
        ' 機能説明 :印刷_データファイルの作成
        '           シート最終行への合計の書込み
        '-----------------------------------------------------------------------
        Dim sColSumTitle As String
        Dim sColSum As String
        Dim sColSumRight As String
        ' These are the same title settings SetSouhuNohinHeaderRow uses, so a sheet takes
        ' first-page totals exactly when it took first-page headers.
        Dim sTitleName As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleName)
        Dim sTitleNameCell As String = gf_Config_Get(ConfigKeys.Report_SouhuNohinTitleNameCell)
        '宇宙納品書の合計かチェック
        If wSheet.Cell(sTitleNameCell).Value = sTitleName Then
            sColSumTitle = gf_Config_Get(ConfigKeys.Report_SouhuNohinColumnSumTitle)
            sColSum = gf_Config_Get(ConfigKeys.Report_SouhuNohinColumnSum)
            sColSumRight = gf_Config_Get(ConfigKeys.Report_SouhuNohinColumnSumRight)
        Else
            sColSumTitle = gf_Config_Get(ConfigKeys.Report_ColumnSumTitle)
            sColSum = gf_Config_Get(ConfigKeys.Report_ColumnSum)
            sColSumRight = gf_Config_Get(ConfigKeys.Report_ColumnSumRight)
        End If

        ' The expression compares the string test with False, so it reads as "setting is not
        ' empty".
        If sColSumTitle = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumTitle, iSumRow, "合計")
        End If
        If sColSum = "" = False Then
            gf_Report_OutputCell(wSheet, sColSum, iSumRow, CStr(iSumMoskmNum))
        End If
        If sColSumRight = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumRight, iSumRow, "")
        End If

    End Sub
    ''' <summary>
    ''' シートへの合計行の書き込み
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="iSumRow"></param>
    ''' <param name="iSumMoskmNum"></param>
    ''' <remarks></remarks>
    Public Sub gf_Report_BelvorioJuryoOutputSum(ByRef wSheet As IXLWorksheet, iSumRow As Integer, iSumMoskmNum As Integer)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  I: 書込み対象シート
        '          ：iSumRow        -  I: 書込み行
        '          ：iSumMoskmNum   -  I: 数量
        ' 機能説明 :印刷_データファイルの作成
        '           シート最終行への合計の書込み
        '-----------------------------------------------------------------------
        Dim sColSumTitle As String
        ' Always uses the Belvorio Juryo column settings, whichever sheet it is called on.
        Dim sColSum As String
        Dim sColSumRight As String

        ' These settings are read fresh on every call; no choice is made between layouts.
        sColSumTitle = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSumTitle)
        sColSum = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSum)
        sColSumRight = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSumRight)


        ' An empty setting skips that cell, as in the other total writers.
        If sColSumTitle = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumTitle, iSumRow, "合計")
        End If
        If sColSum = "" = False Then
            gf_Report_OutputCell(wSheet, sColSum, iSumRow, CStr(iSumMoskmNum))
        End If
        If sColSumRight = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumRight, iSumRow, "")
        End If

    End Sub
    ''' <summary>
    ''' シートへの合計行の書き込み
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="iSumRow"></param>
    ''' <param name="iSumMoskmNum"></param>
    ''' <remarks></remarks>
    Public Sub gf_Report_JuryoOutputSum(ByRef wSheet As IXLWorksheet, iSumRow As Integer, iSumMoskmNum As Integer)
        '-----------------------------------------------------------------------
        ' 引数     ：wSheet         -  I: 書込み対象シート
        '          ：iSumRow        -  I: 書込み行
        '          ：iSumMoskmNum   -  I: 数量
        ' 機能説明 :印刷_データファイルの作成
        '           シート最終行への合計の書込み
        '-----------------------------------------------------------------------
        Dim sColSumTitle As String
        ' Same choice as gf_Report_BelvorioNohinOutputSum, but keyed on
        ' Report_MubpJuryoTitleName and its title cell.
        Dim sColSum As String
        Dim sColSumRight As String
        ' The title text and cell used to recognise a first-page sheet of this layout.
        Dim sTitleName As String = gf_Config_Get(ConfigKeys.Report_MubpJuryoTitleName)
        Dim sTitleNameCell As String = gf_Config_Get(ConfigKeys.Report_MubpJuryoTitleNameCell)
        '宇宙納品書の合計かチェック
        If wSheet.Cell(sTitleNameCell).Value = sTitleName Then
            sColSumTitle = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSumTitle)
            sColSum = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSum)
            sColSumRight = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnSumRight)
        Else
            sColSumTitle = gf_Config_Get(ConfigKeys.Report_ColumnSumTitle)
            sColSum = gf_Config_Get(ConfigKeys.Report_ColumnSum)
            sColSumRight = gf_Config_Get(ConfigKeys.Report_ColumnSumRight)
        End If

        ' An empty setting skips that cell.
        If sColSumTitle = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumTitle, iSumRow, "合計")
        End If
        If sColSum = "" = False Then
            gf_Report_OutputCell(wSheet, sColSum, iSumRow, CStr(iSumMoskmNum))
        End If
        If sColSumRight = "" = False Then
            gf_Report_OutputCell(wSheet, sColSumRight, iSumRow, "")
        End If

    End Sub

    ''' <summary>
    ''' Writes one order sheet per data row. SetDataRow is called without a row number, so every map
    ''' key must be a full cell address.
    ''' </summary>
    Public Function gf_OrderSheetMake(sFileName As String, cMSD As clsDataTable) As Boolean

        Dim wBook As XLWorkbook = Nothing
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim dRow As DataRow
        Dim bRet As Boolean = True
        Dim iSheetNo As Integer

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.OrderSheet_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If
        clsLog.info("帳票テンプレートオープン終了")

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.OrderSheet_ColumnMax)), ConfigKeys.OrderSheet_Column, ConfigKeys.OrderSheet_ColumnDBName)

        ' Sheet numbering starts at 1; each row gets its own copy of the base sheet.
        iSheetNo = 1
        'データ書込みループ
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' There is no row limit or break key here; the number of sheets equals the number of
            ' rows.
            AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
            ' No header map is applied, so every value comes from the row through the column map.
            SetDataRow(wSheet, dRow, dicDataRow)
        Next
        clsLog.info("注文書出力完了")
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.OrderSheet_PrintArea), gf_Config_Get(ConfigKeys.OrderSheet_BaseSheetName))
        clsLog.info("シート数分シートの共通設定終了")
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.OrderSheet_PDFExport)) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Exit_Function:
        Return bRet

    End Function
    ''' <summary>
    ''' Lordara の納品書一覧リスト・宛名印刷・納品明細出力。sSection（"ReportLordara_NohinList." など）の
    ''' キーでテンプレートに書き込む。RowEnd を越えるか RePageColumn の値が変わると次のシートに移る。
    ''' </summary>
    Public Function gf_Report_LordaraMake(sFileName As String, sSection As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String)) As Boolean
        Dim wBook As XLWorkbook = Nothing
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim dRow As DataRow
        Dim iSheetNo As Integer = 1
        Dim bRet As Boolean = True

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(sSection & "BaseSheetName"), wBook, wBaseSheet) Then
            ' The template error has already been shown by OpenReportTemplate, so the function
            ' just returns False.
            Return False
        End If

        ' Keys are built by concatenation, e.g. "ReportLordara_NohinList." & "ColumnMax", so one
        ' function serves every section that defines the same set of suffixes.
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(sSection & "ColumnMax")), sSection & "Column", sSection & "ColumnDBName")
        SetRePageColumn(gf_Config_Get(sSection & "RePageColumn"), lstRePageCol)

        Dim iRowStart As Integer = CInt(gf_Config_Get(sSection & "RowStart"))
        Dim iRowEnd As Integer = CInt(gf_Config_Get(sSection & "RowEnd"))
        ' Starting one past RowEnd makes the row test true on the first data row, so no separate
        ' first-row flag is needed.
        Dim iRow As Integer = iRowEnd + 1   '1行目でシートを追加する
        'データ書込みループ
        For Each dRow In cMSD.GetAllRows()
            ' 改ページ（CheckRePage は前行の値を更新するので毎行呼ぶ）
            If CheckRePage(dRow, dicRePage, lstRePageCol) Or iRow > iRowEnd Then
                ' A new sheet restarts at RowStart with the header written again. No totals or
                ' page labels are written in this function.
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                SetHeaderRow(wSheet, dicHeaderInfo)
                iRow = iRowStart
            End If
            ' iRow is the sheet row; SetDataRow appends it to each column letter.
            SetDataRow(wSheet, dRow, dicDataRow, iRow)
            iRow += 1
        Next
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(sSection & "PrintArea"), gf_Config_Get(sSection & "BaseSheetName"))

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(sSection & "PDFExport")) Then
            bRet = False
        End If

        clsLog.info("E N D")
        Return bRet
    End Function
    ''' <summary>
    ''' 宇宙納品書のバーコードをセット
    ''' </summary>
    ''' <param name="wSheet"></param>
    ''' <param name="dRow"></param>
    ''' <param name="iOutputSumCount"></param>
    Public Sub SetSouhuNohinBarcord(ByRef wSheet As IXLWorksheet, dRow As DataRow, iOutputSumCount As Integer)

        Dim iMoskmID As Integer
        Dim sBarcodeAddress As String
        Dim sBarcodeString As String
        Dim sBarcode As String
        ' The config text is converted to Integer implicitly; a non-numeric setting raises an
        ' exception here.
        Dim iYCoord As Integer = gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeYCoord)
        Dim iXCoord As Integer = gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeXCoord)
        Dim picBar As Drawings.IXLPicture

        ' The record ID is converted to Integer for the barcode helper and for the error message.
        iMoskmID = dRow("lMoskmID")
        sBarcodeAddress = dRow.Item("sHaisoYubin").ToString
        ' The barcode content is built from sHaisoYubin and the group sheet counter by helpers in
        ' mdPrint.
        sBarcodeString = mdPrint.gf_SouhuNohin_CODE128String_Make(sBarcodeAddress, iOutputSumCount)
        sBarcode = mdPrint.gf_SouhuNohin_CODE128_Make(wSheet, sBarcodeString, iOutputSumCount, iMoskmID)
        ' A result of Nothing counts as failure: the message lists the record ID and the string,
        ' and no picture is added. The sheet still gets its data.
        If sBarcode = Nothing Then
            Dim sMessage As String = "バーコードに使用できない文字が含まれるため失敗しました。" _
                & "%BR%データNo：" & CStr(iMoskmID) _
                & "%BR%バーコード文字列：" & sBarcodeString
            '-----------------------------------------------------------------------
            ShowMessage("E", sMessage, "")
            Exit Sub
        End If
        ' AddPicture receives the helper's returned string as the image source.
        picBar = wSheet.AddPicture(sBarcode)
        With picBar
            ' Cell(row, column) takes the row first, so the XCoord setting supplies the row and
            ' YCoord the column.
            .MoveTo(wSheet.Cell(iXCoord, iYCoord))
            ' Both sides are scaled to 25% relative to the original size; calcBarcodeString
            ' applies the same 0.25 factor when it works out the cells under the picture.
            .ScaleHeight(0.25, True)
            .ScaleWidth(0.25, True)
        End With

    End Sub


    Public Sub calcBarcodeString(ByRef wSheet As IXLWorksheet, sBarcodeString As String)
        ''宇宙納品用ベースシートのバーコード情報取得部分
        Dim iStartxPosition As Integer
        Dim iStartyPosition As Integer

        ' The sheet's row height in points times 4/3 gives pixels at 96 dpi, so heights can be
        ' compared in rows.
        Dim iTotalHeight As Double = wSheet.RowHeight * 4 / 3
        ' A fixed divisor used to turn the scaled barcode width into a number of columns.
        Dim iTotalWidth As Double = 45

        Dim iYCoord As Integer = gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeYCoord)
        ' Adds the scaled picture height, measured in rows, to the barcode row. For example,
        ' XCoord 3, height 60 and a 15-point row: 60 × 0.25 / 20 = 0.75, giving 3.75.
        Dim iXCoord As Double = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeXCoord)) + CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeHeight)) * 0.25 / iTotalHeight
        ' Fix(1 + 3.75) = 4, so the text goes on the first row below the picture.
        iStartxPosition = CInt(Fix(1 + iXCoord))
        ' The number of columns spanned: width 200 gives Int(200 × 0.25 / 45) = 1.
        iStartyPosition = CInt(Int(CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeWidth)) * 0.25 / iTotalWidth))
        ' Merges that row from the barcode column across the span; distributed alignment spreads
        ' the characters over the merged width.
        wSheet.Range(wSheet.Cell(iStartxPosition, iYCoord), wSheet.Cell(iStartxPosition, iYCoord + iStartyPosition - 1)).Merge()
        wSheet.Cell(iStartxPosition, iYCoord).Style.Alignment.SetHorizontal(XLAlignmentHorizontalValues.Distributed)
        Dim sStringOneCharacter As String = " "
        ' Puts a space after every character behind a leading space, so "AB" becomes " A B "; the
        ' spaces give distributed alignment gaps to spread.
        For i = 0 To sBarcodeString.Count - 1
            sStringOneCharacter &= sBarcodeString.Substring(i, 1) & " "
        Next
        wSheet.Cell(iStartxPosition, iYCoord).Value = sStringOneCharacter

    End Sub


    ''' <summary>
    ''' Delivery slip with two layouts. Each group's first sheet is copied from the base sheet of
    ''' sFileName and gets the first-half headers and a barcode; sheets that continue a full group
    ''' are copied from the first sheet of sNewPageFileName. lstPageSumInfo must come from
    ''' gf_Report_BelvorioNohinJuryoCountPage with bNohin True, so that the capacities match.
    ''' </summary>
    Public Function gf_Report_BelvorioNohinMake(sFileName As String, sNewPageFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 機能説明 :納品書、合計書の作成
        '          
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook = Nothing
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim wNewPageBook As XLWorkbook = Nothing
        Dim wNewPageBaseSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow
        Dim iSheetNo As Integer
        Dim bRet As Boolean = True
        Dim iPageNo As Integer = 0

        Try
            clsLog.info("START")
            clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
            '帳票テンプレートオープン
            If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wBook, wBaseSheet) Then
                ' Jumps past all writing to the shared return.
                Goto Exit_Function
            End If
            '宇宙納品用帳票テンプレートオープン
            If Not OpenReportTemplate(sNewPageFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wNewPageBook, wNewPageBaseSheet) Then
                ' The second template must also contain a sheet with the base sheet name, or this
                ' open fails, even though AddSouhuNohinNewSheet copies its first sheet by
                ' position.
                Goto Exit_Function
            End If
            clsLog.info("帳票テンプレートオープン終了")

            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_SouhuNohinColumn, ConfigKeys.Report_ColumnDBName)
            ' The detail map uses the SouhuNohin cell columns with the shared data-column names;
            ' both layouts share the ColumnMax count.
            SetRePageColumn(gf_Config_Get(ConfigKeys.Report_RePageColumn), lstRePageCol)

            Dim iSouhuNohinRowStart As Integer        'データ行開始
            Dim iSouhuNohinRowEnd As Integer
            Dim iRowStart As Integer        'データ行開始
            Dim iRowEnd As Integer      'データ行終端
            Dim iRowMax As Integer                     '１ページの最大行数
            Dim iNoStart As Integer
            Dim iRecKensu As Integer                   'テンプレート挿入レコード数
            Dim JuryoRowPositionVal As String
            Dim JuryoRowPositionValSub As String
            Dim iSumMoskmNum As Long = 0
            Dim sJuryoColumnPageCount As String
            Dim iSouhuNohinRowMax As Integer

            iSouhuNohinRowStart = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinRowStart))
            iSouhuNohinRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinRowEnd))
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
            sJuryoColumnPageCount = gf_Config_Get(ConfigKeys.Report_SouhuNohinColumnPageCount1Page)
            JuryoRowPositionVal = gf_Config_Get(ConfigKeys.Report_SouhuNohinColumnPageCount2PageOnward)
            ' iSouhuNohinRowMax is the last data row of the layout in use; the total row goes one
            ' below it.
            iSouhuNohinRowMax = iSouhuNohinRowEnd
            ' First-page capacity, e.g. rows 20 to 34 give 15.
            iRowMax = iSouhuNohinRowEnd - iSouhuNohinRowStart + 1
            iRecKensu = 0
            iLineRecordCnt = 0
            iSheetNo = 1
            iNoStart = iSouhuNohinRowStart
            ' JuryoRowPositionValSub is the label cell of the layout in use; it switches together
            ' with the row range.
            JuryoRowPositionValSub = sJuryoColumnPageCount

            Dim iOutputSumCount As Integer = 0

            ' iOutputSumCount counts group-first sheets and is passed to the barcode builder.
            clsLog.info("ローカル変数宣言、コンフィグ情報取得完了")
            'データ書込みループ
            For Each dRow In cMSD.GetAllRows() '請求書書込
                ' 改ページの処理を行う
                bValueSet = False
                ' CheckRePage is called for every row so its stored key values always track the
                ' previous row.
                bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
                If bRePage Then bValueSet = True
                If iLineRecordCnt >= iRowMax Then bValueSet = True
                If iRecKensu = 0 Then bValueSet = True

                If bValueSet Then
                    ' The first row opens the first sheet from the base template with first-page
                    ' headers and a barcode.
                    If iRecKensu = 0 Then
                        'シートの複製と追加
                        AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                        SetSouhuNohinHeaderRow(wSheet, dicHeaderInfo)
                        iOutputSumCount += 1

                        SetSouhuNohinBarcord(wSheet, dRow, iOutputSumCount)

                    Else
                        ' On a group change the current sheet is closed with its quantity total
                        ' and label. The first-page layout, map and counters are then restored,
                        ' and a new sheet is copied from the base template.
                        If bRePage Then
                            'EXCEL行数にサマリを印刷
                            gf_Report_BelvorioNohinOutputSum(wSheet, iSouhuNohinRowMax + 1, iSumMoskmNum)
                            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
                            'ページ数のインクリメント
                            iPageNo += 1
                            'サマリ値の初期化
                            iSumMoskmNum = 0
                            iLineRecordCnt = 0
                            iSouhuNohinRowMax = iSouhuNohinRowEnd
                            iRowMax = iSouhuNohinRowEnd - iSouhuNohinRowStart + 1
                            iNoStart = iSouhuNohinRowStart
                            JuryoRowPositionValSub = sJuryoColumnPageCount
                            ' The map is rebuilt because a continuation page may have swapped in
                            ' the Report_Column map.
                            dicDataRow.Clear()
                            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
                            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_SouhuNohinColumn, ConfigKeys.Report_ColumnDBName)

                            'シートの複製と追加
                            AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                            SetSouhuNohinHeaderRow(wSheet, dicHeaderInfo)
                            iOutputSumCount += 1

                            SetSouhuNohinBarcord(wSheet, dRow, iOutputSumCount)
                        Else
                            'EXCEL行数にサマリを印刷
                            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
                            'ページ数のインクリメント
                            iPageNo += 1
                            ' A full sheet in the same group was just given its label but no
                            ' total. The following rows switch to the continuation row range,
                            ' label cell and Report_Column map. SetSouhuNohinHeaderRow then finds
                            ' no title on the copy and writes the second-half headers.
                            iLineRecordCnt = 0
                            iSouhuNohinRowMax = iRowEnd
                            iRowMax = iRowEnd - iRowStart + 1
                            iNoStart = iRowStart
                            JuryoRowPositionValSub = JuryoRowPositionVal
                            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
                            dicDataRow.Clear()
                            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_Column, ConfigKeys.Report_ColumnDBName)

                            'シートの複製と追加
                            AddSouhuNohinNewSheet(wNewPageBook, wBook, wSheet, iSheetNo)
                            SetSouhuNohinHeaderRow(wSheet, dicHeaderInfo)
                        End If
                    End If
                End If

                ' The row is written with whichever map and row range are active.
                SetDataRow(wSheet, dRow, dicDataRow, iNoStart)
                If dRow.Item("lMoskmNum").ToString <> "" Then
                    iSumMoskmNum += CInt(dRow.Item("lMoskmNum"))
                End If
                iNoStart += 1
                iLineRecordCnt += 1 'データの行数
                iRecKensu += 1      'ページ/レコード数
            Next
            clsLog.info("帳票明細データ生成完了")
            ' The last sheet's total uses the row range of whichever layout that sheet has.
            gf_Report_BelvorioNohinOutputSum(wSheet, iSouhuNohinRowMax + 1, iSumMoskmNum)
            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
            clsLog.info("最終ページに合計をセット終了")
            '印刷エリア設定
            ls_Report_SouhuNohinPrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Report_SouhuNohinPrintArea), gf_Config_Get(ConfigKeys.Report_PrintArea), gf_Config_Get(ConfigKeys.Report_BaseSheetName))
            ' First pages were recognised by their title when print areas were set: sheets with
            ' the title got the SouhuNohin area, all others the shared one.
            clsLog.info("シート数分シートの共通設定終了")
            'EXCELに保存する-----------------------------------------------------------------
            '保存先ファイル名取得
            Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
            clsLog.info("レポートファイル名：" & sSaveExcelFileName)
            wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

            If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Report_PDFExport)) Then
                bRet = False
            End If

            clsLog.info("E N D")

        Catch ex As Exception
            ' Exceptions are logged with their message only and end with False; nothing is shown
            ' to the user.
            clsLog.Err(ex.Message, Nothing)
            bRet = False
        End Try
' The label sits outside the Try, so the early exits for a failed template open skip the Try body
' and reach the return directly.
Exit_Function:
        Return bRet

    End Function

    ''' <summary>
    ''' Receipt slips with the same two-template paging as gf_Report_BelvorioNohinMake, without
    ''' header writes or barcodes. Both layouts use the Report_MubpJuryoColumn map; only the row
    ''' range, label cell and total row differ. Exceptions return False without logging.
    ''' </summary>
    Public Function gf_Report_BelvorioJuryoMake(sFileName As String, sNewPageFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 機能説明 :納品書、合計書の作成
        '          
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook = Nothing
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim wNewPageBook As XLWorkbook = Nothing
        Dim wNewPageBaseSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow
        Dim iSheetNo As Integer
        Dim bRet As Boolean = True
        Dim iPageNo As Integer = 0

        Try
            clsLog.info("START")
            clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
            '帳票テンプレートオープン
            If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wBook, wBaseSheet) Then
                Goto Exit_Function
            End If
            '宇宙納品用帳票テンプレートオープン
            If Not OpenReportTemplate(sNewPageFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wNewPageBook, wNewPageBaseSheet) Then
                Goto Exit_Function
            End If
            clsLog.info("帳票テンプレートオープン終了")

            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_MubpJuryoColumn, ConfigKeys.Report_ColumnDBName)
            SetRePageColumn(gf_Config_Get(ConfigKeys.Report_RePageColumn), lstRePageCol)

            Dim iSouhuNohinRowStart As Integer        'データ行開始
            Dim iSouhuNohinRowEnd As Integer
            Dim iRowStart As Integer        'データ行開始
            Dim iRowEnd As Integer      'データ行終端
            Dim iRowMax As Integer                     '１ページの最大行数
            Dim iNoStart As Integer
            Dim iRecKensu As Integer                   'テンプレート挿入レコード数
            Dim JuryoRowPositionVal As String
            Dim JuryoRowPositionValSub As String
            Dim iSumMoskmNum As Long = 0
            Dim sJuryoColumnPageCount As String
            Dim iSouhuNohinRowMax As Integer

            ' These ranges must match gf_Report_BelvorioNohinJuryoCountPage with bNohin False,
            ' which produces the label list.
            iSouhuNohinRowStart = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowStart1page))
            iSouhuNohinRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowEnd1page))
            iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowStartFrom2pageOnward))
            iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_MubpJuryoRowEndFrom2pageOnward))
            sJuryoColumnPageCount = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnPageCount1Page)
            JuryoRowPositionVal = gf_Config_Get(ConfigKeys.Report_MubpJuryoColumnPageCount2PageOnward)
            iSouhuNohinRowMax = iSouhuNohinRowEnd
            iRowMax = iSouhuNohinRowEnd - iSouhuNohinRowStart + 1
            iRecKensu = 0
            iLineRecordCnt = 0
            iSheetNo = 1
            iNoStart = iSouhuNohinRowStart
            ' Labels start in the first-page cell; a full sheet switches them to the continuation
            ' cell.
            JuryoRowPositionValSub = sJuryoColumnPageCount

            'データ書込みループ
            For Each dRow In cMSD.GetAllRows() '請求書書込
                ' 改ページの処理を行う
                bValueSet = False
                ' CheckRePage is called for every row so its stored key values always track the
                ' previous row.
                bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
                If bRePage Then bValueSet = True
                If iLineRecordCnt >= iRowMax Then bValueSet = True
                If iRecKensu = 0 Then bValueSet = True

                If bValueSet Then
                    ' The first sheet gets no header or barcode; it is only copied from the base
                    ' template.
                    If iRecKensu = 0 Then
                        '最初の1ページ
                        'シートの複製と追加
                        AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                    Else
                        If bRePage Then
                            'EXCEL行数にサマリを印刷
                            gf_Report_BelvorioJuryoOutputSum(wSheet, iSouhuNohinRowMax + 1, iSumMoskmNum)
                            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
                            'ページ数のインクリメント
                            iPageNo += 1
                            'サマリ値の初期化
                            iSumMoskmNum = 0
                            iLineRecordCnt = 0
                            iSouhuNohinRowMax = iSouhuNohinRowEnd
                            iRowMax = iSouhuNohinRowEnd - iSouhuNohinRowStart + 1
                            iNoStart = iSouhuNohinRowStart
                            JuryoRowPositionValSub = sJuryoColumnPageCount
                            dicDataRow.Clear()
                            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
                            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_MubpJuryoColumn, ConfigKeys.Report_ColumnDBName)
                            'シートの複製と追加
                            AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                        Else
                            'EXCEL行数にサマリを印刷
                            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
                            'ページ数のインクリメント
                            iPageNo += 1
                            ' A full sheet switches to the continuation row range and label cell.
                            ' The MubpJuryo map is rebuilt unchanged, so only the row positions
                            ' move.
                            iLineRecordCnt = 0
                            iSouhuNohinRowMax = iRowEnd
                            iRowMax = iRowEnd - iRowStart + 1
                            iNoStart = iRowStart
                            JuryoRowPositionValSub = JuryoRowPositionVal
                            '改頁キーとするカラム情報を展開する（‘’区切り)して展開
                            dicDataRow.Clear()
                            SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_ColumnMax)), ConfigKeys.Report_MubpJuryoColumn, ConfigKeys.Report_ColumnDBName)
                            'シートの複製と追加
                            AddSouhuNohinNewSheet(wNewPageBook, wBook, wSheet, iSheetNo)
                        End If
                    End If
                End If

                ' Writes through the current map at the current row.
                SetDataRow(wSheet, dRow, dicDataRow, iNoStart)
                If dRow.Item("lMoskmNum").ToString <> "" Then
                    iSumMoskmNum += CInt(dRow.Item("lMoskmNum"))
                End If
                iNoStart += 1
                iLineRecordCnt += 1 'データの行数
                iRecKensu += 1      'ページ/レコード数
            Next
            clsLog.info("帳票明細データ生成完了")
            ' The last sheet's total uses the row range of its own layout.
            gf_Report_BelvorioJuryoOutputSum(wSheet, iSouhuNohinRowMax + 1, iSumMoskmNum)
            wSheet.Cell(JuryoRowPositionValSub).Value = "'" & lstPageSumInfo(iPageNo)
            clsLog.info("最終ページに合計をセット終了")
            '印刷エリア設定
            ls_Report_SouhuNohinPrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Report_MubpJuryoPrintArea), gf_Config_Get(ConfigKeys.Report_MubpJuryoPrintAreaFrom2page), gf_Config_Get(ConfigKeys.Report_BaseSheetName))
            ' Print areas were chosen by the SouhuNohin title settings, so only sheets showing
            ' that title got the MubpJuryo first-page area.
            clsLog.info("シート数分シートの共通設定終了")
            'EXCELに保存する-----------------------------------------------------------------
            '保存先ファイル名取得
            Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
            clsLog.info("レポートファイル名：" & sSaveExcelFileName)
            wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

            If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Report_PDFExport)) Then
                bRet = False
            End If

            clsLog.info("E N D")

        Catch ex As Exception
            ' Any exception, including one raised during saving or export, ends with False.
            bRet = False
        End Try
Exit_Function:
        Return bRet

    End Function
    ''' <summary>
    ''' Statement sheets with up to MeisaiNumPerPage blocks per sheet. Each block lists its detail
    ''' rows and then a summary of pattern names with single- and double-sided quantities. A block
    ''' closes when a new pattern exceeds PatternListMax, its rows run out, or a break key changes.
    ''' When bExplorer is set, the folder holding the saved file is opened at the end.
    ''' </summary>
    Public Function gf_Report_MeisaiMake(sFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), bExplorer As Boolean) As Boolean
        '-----------------------------------------------------------------------
        ' 機能説明 :明細書、合計書の作成
        '          
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook
        Dim wBaseSheet As IXLWorksheet
        Dim wSheet As IXLWorksheet
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim dicNoData As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bRet As Boolean = True

        '変数定義 -----------------------------------------------------------------------
        wBook = Nothing
        wBaseSheet = Nothing
        wSheet = Nothing
        '帳票ワークブックオープン -------------------------------------------------------
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.ReportMeisai_BaseSheetName), wBook, wBaseSheet) Then
            Goto Exit_Function
        End If

        Dim iStrPatternCnt As Integer    '名称件数
        Dim iRowStart As Integer                   'データ行開始
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim bWriteSheetHead As Boolean
        Dim iSheetNum As Integer
        Dim lstStartRow As List(Of Integer)
        Dim lstEndRow As List(Of Integer)
        Dim iMaxMeisai As Integer
        Dim iMeisaiRowStart As Integer
        Dim iMeisaiRowEnd As Integer
        Dim iChk As Integer

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.ReportMeisai_ColumnMax)), ConfigKeys.ReportMeisai_Column, ConfigKeys.ReportMeisai_ColumnDBName)
        SetRePageColumn(gf_Config_Get(ConfigKeys.ReportMeisai_RePageColumn), lstRePageCol)
        lstStartRow = New List(Of Integer)
        lstEndRow = New List(Of Integer)
        ' The number of blocks per sheet; the block row ranges come from RowStart1..N and
        ' RowEnd1..N.
        iMaxMeisai = CInt(gf_Config_Get(ConfigKeys.ReportMeisai_MeisaiNumPerPage))
        ' The most distinct pattern names a single block may hold.
        iStrPatternCnt = CInt(gf_Config_Get(ConfigKeys.ReportMeisai_PatternListMax))
        ' lstStartRow and lstEndRow hold one start and end row per block, indexed from 0.
        For iChk = 1 To iMaxMeisai
            iMeisaiRowStart = CInt(gf_Config_Get(ConfigKeys.ReportMeisai_RowStart & iChk))
            iMeisaiRowEnd = CInt(gf_Config_Get(ConfigKeys.ReportMeisai_RowEnd & iChk))
            lstStartRow.Add(iMeisaiRowStart)
            lstEndRow.Add(iMeisaiRowEnd)
            iRowMax = iMeisaiRowEnd - iMeisaiRowStart + 1
        Next

        iLineRecordCnt = 0
        iSheetNum = 1
        ' データの一時蓄積用
        Dim lstPatternName As New List(Of String)
        Dim lstPatternKatamen As New List(Of Integer)
        Dim lstPatternRyomen As New List(Of Integer)
        Dim iMeisaiCnt As Integer = 1
        ' Writing begins at the first block's start row.
        iRowStart = lstStartRow(0)
        lstPatternName.Clear()
        lstPatternKatamen.Clear()
        lstPatternRyomen.Clear()
        'データ書込みループ
        For Each dRow As DataRow In cMSD.GetAllRows() '請求書書込
            Dim sPatternName As String = gf_DataRow_GetData(dRow, "sPatternName")
            Dim iVal As Long = 0    '一時的にVAL関数で処理
            ' Val reads the leading numeric part and gives 0 for empty text, so "12abc" counts as
            ' 12 and a blank quantity adds nothing.
            iVal = Val(gf_DataRow_GetData(dRow, "lMoskmNum"))
            ' bFoot means the current block must be closed before this row is written.
            Dim bFoot As Boolean = False

            ' 直前のSection番号と異なる場合、1行Fetch済みの段階で
            ' 上のFooterを出力する(Groupフッタ)
            If bFoot = False Then
                ' 配列の名称と異なる場合
                If lstPatternName.Contains(sPatternName) = False And lstPatternName.Count >= iStrPatternCnt Then
                    ' A new name arriving when the block already holds the maximum closes it. With
                    ' a limit of 3 and names A, B, C, a row with D closes the block.
                    bFoot = True
                End If
            End If
            ' 直前のRow最大値を超えた場合  
            If bFoot = False Then
                ' The row pointer has passed the end row of the current block.
                If iRowStart > lstEndRow(iMeisaiCnt - 1) Then
                    bFoot = True
                End If
            End If

            ' 改ページ
            If bFoot = False Then
                ' CheckRePage runs on every row, so the stored key values always follow the
                ' current row, even when a test above closed the block.
                bFoot = CheckRePage(dRow, dicNoData, lstRePageCol)
            Else
                ' The row still updates the stored key values even when its result is ignored.
                CheckRePage(dRow, dicNoData, lstRePageCol)
            End If
            ' ls_OutputSumMeisai writes the summary, moves to the next block's start row and
            ' clears the pattern buffers.
            If bFoot = True Then
                ' 明細書のGroup合計出力
                ls_OutputSumMeisai(iMeisaiCnt, lstPatternName, lstPatternKatamen, lstPatternRyomen, wSheet, iRowStart, lstStartRow)
            End If

            '明細書の最大個数(iMeisaiKosu)は５以下
            '上の方でheadの合計を出すので出力されている個数は4以下
            '新しく作成するか
            bWriteSheetHead = False
            ' A new sheet is needed on the first row or once all blocks are used; with three
            ' blocks, closing the third raises the count to 4.
            If iMeisaiCnt > iMaxMeisai Or iLineRecordCnt = 0 Then
                bWriteSheetHead = True
            End If

            ' シートの作成
            If bWriteSheetHead = True Then
                ' A new sheet restarts at block 1 and its first row.
                iRowStart = lstStartRow(0)
                iMeisaiCnt = 1

                'ページ複製
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNum)
                'ヘッダー項目のセル名とDB項目名のディクショナリ
                SetHeaderRow(wSheet, dicHeaderInfo)
            End If


            ' Pattern名とPattern１～５明細のCookie作成
            ' lstPatternName：Pattern名保持バッファ
            ' lstPatternKatamen：片面
            ' lstPatternRyomen：両面
            If lstPatternName.Contains(sPatternName) = True Then
                ' 既に同じNameを見ている場合、金額と数量を加算するのみ

                For i As Integer = 0 To lstPatternName.Count - 1
                    ' A name already in the buffer gets the quantity added to the matching side.
                    If sPatternName = lstPatternName(i) Then
                        ' Only "0" is single-sided; any other value counts as double-sided.
                        If dRow("lPrintSide") = "0" Then
                            lstPatternKatamen(i) += iVal
                        Else
                            lstPatternRyomen(i) += iVal
                        End If
                    End If
                Next
            Else
                ' 同じNameを見ていない場合、バッファに加える
                lstPatternName.Add(sPatternName)
                If dRow("lPrintSide") = "0" Then
                    ' A new name is added with its quantity on one side and 0 on the other,
                    ' keeping the three lists aligned by index.
                    lstPatternKatamen.Add(CInt(iVal))
                    lstPatternRyomen.Add(0)
                Else
                    lstPatternKatamen.Add(0)
                    lstPatternRyomen.Add(CInt(iVal))
                End If
            End If
            ' iRowStart is the sheet row for this record within the current block.
            SetDataRow(wSheet, dRow, dicDataRow, iRowStart)
            iRowStart += 1      'シートの行数
            iLineRecordCnt += 1      'データの行数
        Next
        ' 明細書のGroup合計出力
        ls_OutputSumMeisai(iMeisaiCnt, lstPatternName, lstPatternKatamen, lstPatternRyomen, wSheet, iRowStart, lstStartRow)

        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNum, gf_Config_Get(ConfigKeys.ReportMeisai_PrintArea), gf_Config_Get(ConfigKeys.ReportMeisai_BaseSheetName))
        'EXCELに保存する-----------------------------------------------------------------

        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        ' After the last block's summary and the print areas, the save name is built from a
        ' 14-digit timestamp and the template's file name.
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        If Not PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.ReportMeisai_PDFExport)) Then
            bRet = False
        End If

        ' The double comparison with True leaves the value unchanged, so this reads as bExplorer.
        If bExplorer = True = True Then
            'エクスプローラーで保存場所を開く
            mdCommon.ProcessStart("Explorer.exe", System.IO.Path.GetDirectoryName(sSaveExcelFileName), False, False, False)
        End If
        Exit_Function:
        Return bRet

    End Function

    '***********************************************************************
    ' 機能　：明細書　Groupトータルの出力
    '***********************************************************************
    Private Sub ls_OutputSumMeisai(ByRef iMeisaiCnt As Integer, ByRef lstPatternName As List(Of String), ByRef lstPatternKatamen As List(Of Integer), ByRef lstPatternRyomen As List(Of Integer), ByRef wSheet As IXLWorksheet, ByRef iRow As Integer, ByRef lstStartRow As List(Of Integer))
        ' A fresh dictionary per call; it is cleared again for each summary column.
        Dim dicNoData As New Dictionary(Of String, String)
        Dim iColumn As Integer
        Dim sLine As String = ""
        Dim i As Integer
        Dim iCnt As Integer


        '１ページに複数の明細を印刷する為の一行内の複数パティーン名がある場合の
        '複数パティーン名を順番に格納する連想配列

        For i = 0 To 2
            ' Block 1 writes its summary from row 6, block 2 from row 24, and any later block from
            ' row 42.
            If iMeisaiCnt = 1 Then
                iColumn = 6
            ElseIf iMeisaiCnt = 2 Then
                iColumn = 24
            Else
                iColumn = 42
            End If
            ' Column P receives the names, V the single-sided totals and W the double-sided
            ' totals, one row per pattern. For block 2 with patterns A and B: P24 "A", P25 "B",
            ' and matching V and W cells.
            If i = 0 Then sLine = "P"
            If i = 1 Then sLine = "V"
            If i = 2 Then sLine = "W"
            dicNoData.Clear()
            For iCnt = 0 To lstPatternName.Count - 1
                If i = 0 Then dicNoData.Add(sLine & CStr(iColumn), lstPatternName(iCnt))
                If i = 1 Then dicNoData.Add(sLine & CStr(iColumn), CStr(lstPatternKatamen(iCnt)))
                If i = 2 Then dicNoData.Add(sLine & CStr(iColumn), CStr(lstPatternRyomen(iCnt)))
                iColumn += 1
            Next
            ' SetHeaderRow writes the values exactly as given at the built addresses.
            SetHeaderRow(wSheet, dicNoData)
        Next

        ' Moves to the next block; the caller sees the change through ByRef.
        iMeisaiCnt += 1
        ' The row pointer moves only while another block exists on the sheet. Otherwise it stays,
        ' and the caller's block-count test opens a new sheet and resets it.
        If iMeisaiCnt <= lstStartRow.Count Then
            iRow = lstStartRow(iMeisaiCnt - 1)
        End If
        ' The buffers are cleared so the next block starts with no patterns.
        lstPatternName.Clear()
        lstPatternKatamen.Clear()
        lstPatternRyomen.Clear()
    End Sub
    ''' <summary>
    ''' ExcelをPDFに変換
    ''' </summary>
    ''' <param name="sExcelFileName">Excelファイル</param>
    ''' <param name="sPDFFileName">PDFファイル</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Private Function lf_Report_ExcelToPDF(ByVal sExcelFileName As String, ByVal sPDFFileName As String) As Boolean

        ''-----------------------------------------------------------------------
        '' 引数     ：sExcelFileName   -   I: 作成したExcelファイル名
        ''          ：sPDFFileName     -   I: 保存するPDFファイル名
        '' 戻り値   ：True=OK,False=NG  -    : 
        '' 機能説明 :EXCELファイルをPDFファイルに変換
        ''-----------------------------------------------------------------------
        Dim objExcel As Object           'Excelオブジェクト
        Dim objWorkbooks As Object
        Dim objWorkbook As Object
        Dim objWorksheets As Object
        Dim bBeforeExcelPDFOpen As Boolean = False

        ' Late-bound automation of an installed Excel; the call sits before the Try, so a failure
        ' to start Excel reaches the caller as an exception.
        objExcel = CreateObject("Excel.Application")     'エクセル

        'ループでExcelオブジェクトのクロースを行う場合、ApplicationオブジェクトがQuitしていないので
        'メッセージボックスでのダイアログ表示が控える
        objExcel.DisplayAlerts = False
        ' DisplayAlerts was switched off on the line above, so Excel shows no dialogs that would
        ' block this unattended run.
        Try
            objWorkbooks = objExcel.Workbooks
            ' Opens the workbook just saved by the Make function.
            objWorkbook = objWorkbooks.Open(sExcelFileName)     'Excelファイルを開く

            objWorksheets = objWorkbook.Sheets               'シート
            Dim bAfterExcelPDFOpen As Boolean = False
            ' Config value "1" asks Excel to open the PDF once it is written.
            If gf_Config_Get(ConfigKeys.Report_AfterExportPDFOpen) = "1" Then
                bAfterExcelPDFOpen = True
            End If
            clsLog.info("PDF保存開始：" & sPDFFileName)
            ' Type 0 is PDF and Quality 0 is standard quality in Excel's fixed-format export.
            ' IgnorePrintAreas False makes the print areas set earlier define the pages.
            objWorkbook.ExportAsFixedFormat([Type]:=0, Filename:=sPDFFileName, Quality:=0, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=bAfterExcelPDFOpen)    'PDF保存
            ' Save writes the workbook back to sExcelFileName before it is closed.
            objWorkbook.Save()
            clsLog.info("PDF保存完了")
            ' COM references are released in order so no Excel objects stay held after the call.
            If Not objWorksheets Is Nothing Then
                Try
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(objWorksheets) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objWorksheets)
                End Try
            End If
            If Not objWorkbook Is Nothing Then
                Try
                    objWorkbook.Close()           'ファイルの終了
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(objWorkbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objWorkbook)
                End Try
            End If
            If Not objWorkbooks Is Nothing Then
                Try
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(objWorkbooks) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objWorkbooks)
                End Try
            End If
            ' True is set only after the export and every release have completed.
            lf_Report_ExcelToPDF = True
        Catch ex As Exception
            lf_Report_ExcelToPDF = False
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & Err.Number, Nothing)
            'エラーでもPDFが作成されている可能性がある為
            'PDFがある場合、成功とする
            If System.IO.File.Exists(sPDFFileName) = True Then
                lf_Report_ExcelToPDF = True
            End If
        Finally
            'プロセスが残るので必ずQuit
            If Not objExcel Is Nothing Then
                ' Quit runs in Finally so the Excel process is ended on success or failure.
                Try
                    objExcel.Quit() 'ファイルの終了
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                End Try
            End If
        End Try

    End Function

    ''' <summary>
    ''' 納品書、合計書の作成
    ''' </summary>
    ''' <param name="cMSD">テンプレート書込み対象情報</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function gf_Report_QuavelinNohinJuryoMake(sFileName As String, cMSD As clsDataTable, ByRef dicHeaderInfo As Dictionary(Of String, String), ByRef lstPageSumInfo As List(Of String)) As Boolean
        '-----------------------------------------------------------------------
        ' 機能説明 :納品書、合計書の作成
        '          
        '-----------------------------------------------------------------------
        Dim wBook As XLWorkbook = Nothing
        ' Quavelin delivery or receipt slip with its own column, break-key and print-area
        ' settings. Page labels are "k/n", numbered across the whole run, where n is the number of
        ' entries in lstPageSumInfo.
        Dim wBaseSheet As IXLWorksheet = Nothing
        Dim wSheet As IXLWorksheet = Nothing
        Dim dicDataRow As New Dictionary(Of String, String)
        Dim lstRePageCol As New List(Of String)
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow
        Dim iSheetNo As Integer
        Dim iPageCnt As Integer = 0
        ' This function starts from False and sets True only at the end, so a template, save or
        ' PDF failure all return False.
        Dim bRet As Boolean = False '関数の戻り値

        clsLog.info("START")
        clsLog.info("sFileName                 =" & sFileName)
        clsLog.info("cMSD.TableValue.Rows.Count=" & cMSD.TableValue.Rows.Count)
        '帳票テンプレートオープン
        If Not OpenReportTemplate(sFileName, gf_Config_Get(ConfigKeys.Report_BaseSheetName), wBook, wBaseSheet, True) Then
            ' Jumps to the return with bRet still False.
            Goto Exit_Function
        End If
        clsLog.info("帳票テンプレートオープン終了")

        '改頁キーとするカラム情報を展開する（‘’区切り)して展開
        SetColumnRow(dicDataRow, CInt(gf_Config_Get(ConfigKeys.Report_BenrinetColumnMax)), ConfigKeys.Report_BenrinetColumn, ConfigKeys.Report_BenrinetColumnDBName)
        ' The break keys come from the Benrinet setting; gf_Report_QuavelinNohinJuryoCountPage
        ' must read the same setting.
        SetRePageColumn(gf_Config_Get(ConfigKeys.Report_BenrinetRePageColumn), lstRePageCol)

        Dim iRowStart As Integer        'データ行開始
        Dim iRowEnd As Integer      'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iNoStart As Integer
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim JuryoRowPositionVal As String

        ' The row range is shared with the other delivery reports, but the column map and print
        ' area are this report's own.
        iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
        JuryoRowPositionVal = gf_Config_Get(ConfigKeys.Report_BenrinetNohinJuryoColumnPageCount)
        iRowMax = iRowEnd - iRowStart + 1
        iRecKensu = 0
        iLineRecordCnt = 0
        iSheetNo = 1
        Dim iSumMoskmNum As Integer = 0
        clsLog.info("ローカル変数宣言、コンフィグ情報取得完了")
        'データ書込みループ
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                If bRePage Then
                    ' bQuavelin True switches the total row to the Benrinet cell settings; the row
                    ' sits just below the data area.
                    gf_Report_OutputSum(wSheet, iRowEnd + 1, iSumMoskmNum, True)
                    iSumMoskmNum = 0
                End If
                If iRecKensu <> 0 Then
                    If JuryoRowPositionVal <> "" = True Then
                        ' The label is written when leaving a sheet. With three list entries the
                        ' sheets read "1/3", "2/3" and "3/3".
                        wSheet.Cell(JuryoRowPositionVal).Value = "'" & CStr(iPageCnt + 1) & "/" & CStr(lstPageSumInfo.Count)
                        iPageCnt += 1
                    End If
                End If
                iLineRecordCnt = 0
                iNoStart = iRowStart
                AddNewSheet(wBook, wBaseSheet, wSheet, iSheetNo)
                SetHeaderRow(wSheet, dicHeaderInfo)
            End If
            ' Passing "lMoskmNum" makes the quantity cells numeric; iNo 0 disables the
            ' running-number column.
            SetDataRow(wSheet, dRow, dicDataRow, iNoStart, 0, "lMoskmNum")
            If dRow.Item("lMoskmNum").ToString <> "" Then
                iSumMoskmNum += CInt(dRow.Item("lMoskmNum"))
            End If
            iNoStart += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next
        clsLog.info("帳票明細データ生成完了")
        ' The last sheet gets the last group's total and the final label.
        gf_Report_OutputSum(wSheet, iRowEnd + 1, iSumMoskmNum, True)
        If JuryoRowPositionVal <> "" = True Then
            wSheet.Cell(JuryoRowPositionVal).Value = "'" & CStr(iPageCnt + 1) & "/" & CStr(lstPageSumInfo.Count)
        End If
        clsLog.info("最終ページに合計をセット終了")
        '印刷エリア設定
        ls_Report_PrintAfterSetting(wBook, iSheetNo, gf_Config_Get(ConfigKeys.Report_BenrinetPrintArea), gf_Config_Get(ConfigKeys.Report_BaseSheetName))
        clsLog.info("シート数分シートの共通設定終了")
        'EXCELに保存する-----------------------------------------------------------------
        '保存先ファイル名取得
        Dim sSaveExcelFileName = gf_FileFolder_Get("work\", False) & System.DateTime.Now.ToString("yyyyMMddHHmmss") & System.IO.Path.GetFileName(sFileName)
        clsLog.info("レポートファイル名：" & sSaveExcelFileName)
        wBook.SaveAs(sSaveExcelFileName) 'EXCELオブジェクトをセーブ

        ' A PDF failure jumps to the return with bRet still False.
        If PDFExport(sSaveExcelFileName, gf_Config_Get(ConfigKeys.Report_PDFExport)) = False Then
            'PDF出力失敗
            Goto Exit_Function
        End If

        bRet = True
        clsLog.info("E N D")
        Exit_Function:
        Return bRet

    End Function

    ''' <summary>
    ''' 改ページのチェックを行い、シートの頁数算出、金額、数量を合計
    ''' </summary>
    ''' <param name="cMSD">請求書テンプレート書込み対象情報</param>
    ''' <returns>改ページ情報</returns>
    ''' <remarks></remarks>
    Public Function gf_Report_QuavelinNohinJuryoCountPage(cMSD As clsDataTable) As List(Of String)
        '-----------------------------------------------------------------------
        ' 引数     ：cMSD          -  I: テンプレートに書込むレコード一覧
        ' 戻り値   ：戻り値       - 　　: 
        ' 機能説明 :改ページのチェックを行い、シートの頁数算出、金額、数量を合計
        '-----------------------------------------------------------------------
        Dim lstRePageCol As New List(Of String)
        ' Counts sheets for gf_Report_QuavelinNohinJuryoMake with the Quavelin break keys and the
        ' shared row range; that function uses only the list's length. Each group counts
        ' Ceiling(rows / iRowMax) sheets, at least one.
        Dim dicRePage As New Dictionary(Of String, String)
        Dim iLineRecordCnt As Integer  'Configのキー情報をdicDataRowにセットする
        Dim bValueSet As Boolean ' Dictionaryに要素をセット済みか判定するフラグ
        Dim bRePage As Boolean
        Dim dRow As DataRow

        Dim iRowStart As Integer                   'データ行開始
        Dim iRowEnd As Integer                     'データ行終端
        Dim iRowMax As Integer                     '１ページの最大行数
        Dim iRowCount As Integer = 0               '改ページキー単位の行数
        Dim iRecKensu As Integer                   'テンプレート挿入レコード数
        Dim lstPageCnt As New List(Of String)

        Dim lstPage As New List(Of String)
        Dim iPageNo As Integer

        ' Must use the same break-key setting as gf_Report_QuavelinNohinJuryoMake so both split
        ' groups identically.
        SetRePageColumn(gf_Config_Get(ConfigKeys.Report_BenrinetRePageColumn), lstRePageCol)
        iRowStart = CInt(gf_Config_Get(ConfigKeys.Report_RowStart))
        iRowEnd = CInt(gf_Config_Get(ConfigKeys.Report_RowEnd))
        ' Rows per sheet, shared with that Make function.
        iRowMax = iRowEnd - iRowStart + 1

        'データ書込みループ
        iRecKensu = 0
        iLineRecordCnt = 0
        For Each dRow In cMSD.GetAllRows() '請求書書込
            ' 改ページの処理を行う
            bValueSet = False
            ' CheckRePage is called for every row so its stored key values always track the
            ' previous row.
            bRePage = CheckRePage(dRow, dicRePage, lstRePageCol)
            If bRePage Then bValueSet = True
            If iLineRecordCnt >= iRowMax Then bValueSet = True
            If iRecKensu = 0 Then bValueSet = True

            If bValueSet Then
                If bRePage Then
                    iPageNo = 0
                    lstPage.Clear()
                    Do
                        ' Subtracts one sheet's capacity per label; 0 rows left stops the loop, so
                        ' exactly one full sheet gives one label.
                        iRowCount -= iRowMax
                        lstPage.Add(CStr(iPageNo + 1))
                        iPageNo += 1
                    Loop Until iRowCount <= 0
                    For i As Integer = 0 To lstPage.Count - 1
                        lstPage(i) &= "/" & iPageNo
                    Next
                    lstPageCnt.AddRange(lstPage)
                    iRowCount = 0
                End If
                iLineRecordCnt = 0
            End If
            ' The breaking row is counted in the new group.
            iRowCount += 1
            iLineRecordCnt += 1 'データの行数
            iRecKensu += 1      'ページ/レコード数
        Next

        iPageNo = 0
        lstPage.Clear()
        Do
            ' Flushes the last group; with no data rows it still adds one label.
            iRowCount -= iRowMax
            lstPage.Add(CStr(iPageNo + 1))
            iPageNo += 1
        Loop Until iRowCount <= 0
        For i As Integer = 0 To lstPage.Count - 1
            lstPage(i) &= "/" & iPageNo
        Next
        lstPageCnt.AddRange(lstPage)

        Return lstPageCnt

    End Function

End Module
