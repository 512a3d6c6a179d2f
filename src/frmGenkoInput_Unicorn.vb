'--------------------------------------------------
' フォーム
'--------------------------------------------------
Partial Public Class frmGenkoInput_Unicorn
    Inherits AsysExtendControl.AefBase

#Region "定数・変数宣言"
#Region "定数"
    '列挙
    Public Enum emList
        ''' <summary>
        ''' Position of the label column. CInt turns this member into the grid column index, so its
        ''' value 0 is the first column.
        ''' </summary>
        Title   'タイトル
        ''' <summary>
        ''' Position of the value column (1). Keep Title before Value: the loop in the Load handler
        ''' writes labels to column 0 and values to column 1 by literal index, so reordering this
        ''' enum would put the header texts over the wrong data.
        ''' </summary>
        Value   '値
    End Enum
#End Region
#Region "変数"
    ''' <summary>
    ''' Record key. The constructor sets it once, and the Load handler only reads it to build the
    ''' query filter.
    ''' </summary>
    Dim _lMoskmID As Long   ' 申込データID
#End Region
#End Region

#Region "メイン"
    ''' <summary>
    ''' Only stores the ID. The database is not queried until the form's Load event fires, so the
    ''' constructor does no work that can fail on missing data.
    ''' </summary>
    Public Sub New(lMoskmID As Long)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _lMoskmID = lMoskmID
    End Sub


    ''' <summary>
    ''' Closing needs no prompt or save step, because the grid shows values and nothing in this form
    ''' writes them back.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region


    ''' <summary>
    ''' 初期表示処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmGenkoInput_Unicorn_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'データセット辞書作成
        Dim Dict = New Dictionary(Of String, String) From {
            {"lOrderNo", "注文No"},
            {"sOrderDate", "注文年月日"},
            {"sMBSYosan", "MBS予算コード"},
            {"sShohinCode", "商品コード"},
            {"sShohinName", "商品名"},
            {"sShohinRyaku", "商品名略称"},
            {"sShohinTani", "商品単位名"},
            {"mTanka", "注文単価"},
            {"lOrderNum", "注文数量"},
            {"mKakaku", "注文金額"},
            {"sSeikyuDate", "請求年月日"},
            {"sNonyuDate", "納入年月日"},
            {"sTokuisaki", "得意先コード"},
            {"sTokuisakiShitenCode", "得意先支店コード"},
            {"sTokuisakiBumonCode", "得意先部門コード"},
            {"sKonyuID", "購入者識別ID"},
            {"sKonyuName", "購入者名"},
            {"sKonyuJigyobaCode", "購入者所属決算事業場コード"},
            {"sKonyuYosanTaniCode", "購入者所属予算単位コード"},
            {"sKonyuJigyoba", "購入者所属決算事業場名"},
            {"sKonyuYosanTani", "購入者所属予算単位名"},
            {"sKonyuKyokuban", "購入者内線電話局番"},
            {"sKonyuTel", "購入者内線電話番号"},
            {"sKonyuGaisen", "購入者外線電話番号"},
            {"sNonyuYubin", "納品先郵便番号"},
            {"sNonyuAdd1", "納品先住所１"},
            {"sNonyuAdd2", "納品先住所２"},
            {"sNonyuAdd3", "納品先住所３"},
            {"sNonyuBusho", "納品先部署名称"},
            {"sNonyuTanto", "納品先担当者名"},
            {"sNonyuAreaCode", "納品先エリアコード"},
            {"sNonyuBoxNo", "納品先職場BOX番号"},
            {"sMeisaiGaiyo", "明細摘要"},
            {"sKonyuRenraku", "購入連絡事項"},
            {"sJyugyoinSei", "従業員姓"},
            {"sJyugyoinMei", "従業員名"},
            {"sComment1", "コメント１"},
            {"sComment2", "コメント２"},
            {"lGaijiKubun", "外字区分"},
            {"sGaijiCodeNo1", "外字コードNo"},
            {"sGaijiIchi1", "外字位置"},
            {"sGaijiCodeNo2", "外字コードNo"},
            {"sGaijiIchi2", "外字位置"},
            {"lUraKubun", "裏面区分"},
            {"sCIMarkNo", "CIマークNo"},
            {"sISONo", "ISOマークカテゴリー区分とISO No"},
            {"sW_BuKojyo", "（和文）部・工場名"},
            {"sW_Kamei", "（和文）課名"},
            {"sW_Yaku", "（和文）役職・学位名"},
            {"sW_BusinessSei", "（和文）ビジネス姓"},
            {"sW_BusinessMei", "（和文）ビジネス名"},
            {"sW_RubiSei", "（和文）ルビ姓"},
            {"sW_RubiMei", "（和文）ルビ名"},
            {"sW_Kaisya", "（和文）会社名"},
            {"sW_BunsyaJigyoba", "（和文）分社・事業場名"},
            {"sW_Yubin", "（和文）郵便番号"},
            {"sW_Add", "（和文）住所"},
            {"sW_Building", "（和文）ビル名"},
            {"sW_Tel", "（和文）TEL"},
            {"sW_Fax", "（和文）FAX"},
            {"sW_Keitai", "（和文）携帯番号"},
            {"sW_EMail", "（和文）Eメールアドレス"},
            {"sE_BusinessSei", "（英文）ビジネス姓"},
            {"sE_BusinessMei", "（英文）ビジネス名"},
            {"sE_Yaku", "（英文）役職名"},
            {"sE_Kamei", "（英文）課名"},
            {"sE_BuKojyo", "（英文）部・工場名"},
            {"sE_Jigyoba", "（英文）事業所名"},
            {"sE_BunsyaHonbu", "（英文）分社/本部名"},
            {"sE_Kaisya", "（英文）会社名"},
            {"sE_Building", "（英文）ビル名"},
            {"sE_Add", "（英文）住所"},
            {"sE_Tel", "（英文）TEL"},
            {"sE_Fax", "（英文）FAX"},
            {"sE_Keitai", "（英文）携帯番号（MobilePhone）"},
            {"sE_EMail", "（英文）Eメールアドレス"},
            {"sW_URL", "URL（表）"},
            {"sE_URL", "URL（裏）"},
            {"sFilePath", "ファイル/パス"},
            {"sGaijiCodeNo3", "指定外字コード3"},
            {"sGaijiCodeNo4", "指定外字コード4"},
            {"sGaijiIchi3", "外字指定位置3"},
            {"sGaijiIchi4", "外字指定位置4"},
            {"sGaijiShubetsu1", "外字項目種別1"},
            {"sGaijiShubetsu2", "外字項目種別2"},
            {"sGaijiShubetsu3", "外字項目種別3"},
            {"sGaijiShubetsu4", "外字項目種別4"},
            {"sReserve4", "空きフィールド4"},
            {"sReserve5", "空きフィールド5"},
            {"sDataShoriDate", "データ処理日"},
            {"sDataShoriTime", "データ処理時刻"},
            {"sKanryoDate", "名刺完了処理日"},
            {"sKanryoTime", "名刺完了処理時刻"},
            {"sW_Yubin2", "（和文）郵便番号2"},
            {"sW_Add2", "（和文）住所2"},
            {"sW_Tel2", "（和文）TEL2"},
            {"sW_Fax2", "（和文）FAX2"},
            {"sW_Keitai2", "（和文）携帯番号2"},
            {"sSyainNo", "社員番号"},
            {"sOrderPrintType", "印刷種別"},
            {"lNum", "注文数"},
            {"sW_PtnNo", "おもて　パターンID"},
            {"sE_PtnNo", "うら　パターンID"},
            {"sMeishiNo", "名刺番号"},
            {"sDeliveryTo", "配送先"},
            {"sSeikyu", "請求先"},
            {"sBikoHacchu", "発注備考"},
            {"sMoskmTanto", "申込担当"},
            {"sOrgaID", "企業ID"},
            {"sMoskmKaisyaNm", "申込会社名"},
            {"sMoskmKaisyaBusyo", "申込部署名"},
            {"sMoskmNameSei", "申込担当者姓"},
            {"sMoskmNameMei", "申込担当者名"},
            {"sBiko", "備考"},
            {"sQRImagePass", "QRコードパス"}
        }

        'ユニコーンの申込データを取得
        Dim _tblMoskms As New clsDataTable("tblEPOCH", Nothing)
        ' The filter is concatenated from a Long, so it holds only digits and an optional minus
        ' sign. For example, an ID of 1234 gives "lMoskmID=1234".
        Dim _strWhere As String = "lMoskmID=" & _lMoskmID
        ' Fills _tblMoskms with the rows that match the filter. The empty second argument and the
        ' remaining arguments pass no other criteria.
        _tblMoskms.DBSelect(_strWhere, "", Nothing, 0, False)
        ' Only the single row returned here is displayed. Any other rows matching the same ID are
        ' never read.
        Dim drEpoch As DataRow = gf_DataRowTop_Get(_tblMoskms)
        ' If no record is found, the handler returns before the grid is touched. The grid then
        ' keeps whatever rows and columns it already had, and the user sees no message.
        If drEpoch Is Nothing Then Exit Sub

        With dgvWEB

            ' Rows are cleared before columns, and both are rebuilt below. The layout therefore
            ' depends only on Dict, not on the designer's column setup.
            .Rows.Clear()
            .Columns.Clear()
            .RowHeadersVisible = False
            ' Two columns match the two emList members. Setting RowCount to Dict.Count gives
            ' exactly one row per entry, so lp stays inside the row range for the whole loop.
            .ColumnCount = 2
            .RowCount = Dict.Count

            .Columns(CInt(emList.Title)).HeaderText = "タイトル"
            .Columns(CInt(emList.Value)).HeaderText = "データ"

            ' Centres only the header captions. The cells keep their default alignment.
            .Columns(CInt(emList.Title)).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(CInt(emList.Value)).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Fixed widths in pixels. The value column is wider because addresses, remarks and
            ' file paths are longer than the labels.
            .Columns(CInt(emList.Title)).Width = 300
            .Columns(CInt(emList.Value)).Width = 500

            ' lp is the row index, and it advances once per key. Rows therefore appear in the
            ' order the dictionary enumerates its keys.
            Dim lp As Integer = 0
            ' Each key is the database field name, and each value is its Japanese label. To show
            ' another field, add an entry to Dict; no other code needs to change.
            For Each Key In Dict.Keys

                ' Some labels repeat: two entries use 外字コードNo and two use 外字位置. Those rows can
                ' only be told apart by their position in the grid.
                .Item(0, lp).Value = Dict.Item(Key)
                ' The key is passed to gf_DataRow_GetData as the field name to read from drEpoch.
                ' Its result goes straight into the cell without formatting.
                .Item(1, lp).Value = gf_DataRow_GetData(drEpoch, Key)
                lp = lp + 1
            Next

        End With

    End Sub


End Class
