''' <summary>clsDataTable over the PostgreSQL stand-in (rows 190000–199999 are this file's).</summary>
Public Class DataTableTests

    Private Const C_RANGE As String = " between 190000 and 199999"

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this runs before every test. It clears the
    ''' 190000–199999 range in both tables, so rows left by an earlier run cannot change counts or
    ''' collide with fixed keys.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
        TestEnv.Sql("delete from tblBunrui1 where lID" & C_RANGE)
        TestEnv.Sql("delete from tblMoskm where lMoskmID" & C_RANGE)
    End Sub

    <Fact>
    Public Sub Insert_AsAMasterFormSaves_ReadsBackThroughDBSelect()
        ' frmMasterInputBunrui1.btnSave: GetFormControlValue → TableDataConv → DBInsert
        Dim dt As New clsDataTable("tblBunrui1")
        ' The dictionary includes txtNoColumn, which matches no column in tblBunrui1. The test
        ' still expects the conversion to return the lID it was given, 190000.
        Dim lID As Long = dt.TableDataConv(New Dictionary(Of String, String) From {{"lID", "190000"}, {"sData", "名刺分類Ａ"}, {"lFontMode", "1"}, {"txtNoColumn", "x"}})
        Assert.Equal(190000L, lID)
        Assert.True(dt.DBInsert(True))
        ' 新規：範囲内の最大lID＋1を採番し、渡さなかった列はDBの既定値になる
        lID = dt.TableDataConv(New Dictionary(Of String, String) From {{"sData", "名刺分類Ｂ"}}, True, "lID" & C_RANGE)
        ' Passing True with a where clause makes the conversion number the row: the largest lID
        ' inside the range is 190000, so the new key is 190001. lFontMode is not passed, and it
        ' reads back later as 0.
        Assert.Equal(190001L, lID)
        Assert.True(dt.DBInsert(True))
        ' 更新モード：TableDataConv → DBUpdate(True) はキーの行の渡した列だけを書く
        dt.TableDataConv(New Dictionary(Of String, String) From {{"lID", "190000"}, {"sData", "名刺分類Ｃ"}})
        ' Only sData is given for row 190000. lFontMode keeps the 1 from the first insert, which
        ' the read-back below checks.
        Assert.True(dt.DBUpdate(True))

        ' A second instance reads the rows back, so the checks see what the database holds, not
        ' values still held in dt.
        Dim rd As New clsDataTable("tblBunrui1")
        rd.DBSelect("lID" & C_RANGE, "lID")
        Assert.Equal(2, rd.GetAllRows.Count)
        Assert.Equal("名刺分類Ｃ", rd.GetValue("sData", 0))
        Assert.Equal("1", rd.GetValue("lFontMode", 0))
        ' This overload finds the row whose lID equals 190001 and returns its sData, so the result
        ' does not depend on row order.
        Assert.Equal("名刺分類Ｂ", rd.GetValue("lID", "190001", "sData"))
        Assert.Equal("0", rd.GetValue("lID", "190001", "lFontMode"))
        ' A descending sort with a row limit of 1 leaves only the highest key, 190001, in the
        ' table.
        rd.DBSelect("lID" & C_RANGE, "lID desc", Nothing, 1)
        Assert.Equal("190001", rd.GetValue("lID", 0))
        Assert.Equal(1, rd.GetAllRows.Count)
    End Sub

    <Fact>
    Public Sub UpdateAndDelete_WithAWhere_TouchOnlyTheMatchingRows()
        ' These rows are inserted with plain SQL, so only the update, delete and select go through
        ' clsDataTable.
        For i As Integer = 0 To 2
            TestEnv.Sql("insert into tblMoskm (lMoskmID, sMoskmKaisyaNm, sBiko) values (" & (190000 + i) & ",'社" & i & "','')")
        Next
        Dim dt As New clsDataTable("tblMoskm")
        ' The counts outside the range are taken first. The assertions at the end then prove that
        ' the where clauses reached no other rows.
        Dim iOthers As Integer = dt.DBSelectCount("not lMoskmID" & C_RANGE)
        Dim iOthersBiko As Integer = dt.DBSelectCount("sBiko='更新済'")

        Assert.True(dt.DBUpdate("sBiko='更新済'", "lMoskmID=190001", False))
        Assert.True(dt.DBDelete("lMoskmID=190002"))

        dt.DBSelect("lMoskmID" & C_RANGE, "lMoskmID")
        ' After 190002 is deleted, two keys remain in key order. Only 190001 carries the new
        ' sBiko.
        Assert.Equal({"190000", "190001"}, dt.GetAllRows.Cast(Of DataRow).Select(Function(r) CStr(r("lMoskmID"))))
        Assert.Equal("", dt.GetValue("sBiko", 0))
        Assert.Equal("更新済", dt.GetValue("sBiko", 1))
        Assert.Equal(iOthers, dt.DBSelectCount("not lMoskmID" & C_RANGE))
        Assert.Equal(iOthersBiko + 1, dt.DBSelectCount("sBiko='更新済'"))
    End Sub

    <Fact>
    Public Sub RolledBackTransaction_OnASharedConnection_LeavesNothing()
        ' gf_MSD_REGIST の形：1つの接続でトランザクションを始め、複数の clsDataTable が共有する
        Dim con As New clsDBConnection
        ' The transaction starts on the shared connection before either table object is made. Both
        ' objects take that connection, so all their writes fall inside it.
        Assert.True(con.DBBeginTransaction())
        Dim tMoskm As New clsDataTable("tblMoskm", con)
        Dim tBunrui As New clsDataTable("tblBunrui1", con)
        tMoskm.TableDataConv(New Dictionary(Of String, String) From {{"lMoskmID", "190010"}, {"sMoskmKaisyaNm", "巻き戻し社"}})
        Assert.True(tMoskm.DBInsert(False))
        tBunrui.TableDataConv(New Dictionary(Of String, String) From {{"lID", "190010"}, {"sData", "巻き戻し"}})
        Assert.True(tBunrui.DBInsert(False))
        Assert.True(tMoskm.DBUpdate("sBiko='x'", "lMoskmID=190010", False))
        ' トランザクションの中では見える
        Assert.Equal(1, tMoskm.DBSelectCount("lMoskmID=190010 and sBiko='x'"))
        Assert.Equal(1, tBunrui.DBSelectCount("lID=190010"))

        Assert.True(con.DBRollBack())
        con.DBClose()

        ' Fresh instances without the shared connection confirm that the rollback removed every
        ' row in the range from both tables.
        Assert.Equal(0, New clsDataTable("tblMoskm").DBSelectCount("lMoskmID" & C_RANGE))
        Assert.Equal(0, New clsDataTable("tblBunrui1").DBSelectCount("lID" & C_RANGE))
    End Sub

    <Fact>
    Public Sub ColumnNames_ComeBackInTheSchemasCase()
        TestEnv.Sql("insert into tblMoskm (lMoskmID, sMoskmKaisyaNm) values (190020,'綴り社')")
        Dim dt As New clsDataTable("tblMoskm")
        ' gf_MSD_REGIST などは ColumnName を大文字小文字を区別して比べる
        Assert.Contains("lMoskmID", dt.GetColumns())
        Assert.Contains("sMoskmKaisyaNm", dt.GetColumns())
        dt.DBSelect("lMoskmID=190020")
        Assert.Equal("綴り社", CStr(dt.GetRow(0)("sMoskmKaisyaNm")))
        ' 列を指定した読込みとビューも同じ綴り
        dt.DBSelect("lMoskmID=190020", "", New List(Of String) From {"lMoskmID", "sMoskmKaisyaNm"})
        Assert.Equal("綴り社", dt.GetValue("lMoskmID", "190020", "sMoskmKaisyaNm"))
        ' MSD is read like a table here. Its columns, including ura_lPatternID, come back with the
        ' same spelling.
        Dim vw As New clsDataTable("MSD")
        Assert.Contains("lMoskmID", vw.GetColumns())
        Assert.Contains("ura_lPatternID", vw.GetColumns())
    End Sub

End Class
