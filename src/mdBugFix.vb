''' <summary>
''' One-off database and file repairs, each a public Sub that receives the shared clsDBConnection
''' and runs its statements inside one DBBeginTransaction/DBCommit/DBRollBack pair. Every step is
''' gated on bRtn, so the first QueryExecute that returns False skips the remaining statements and
''' leads to a rollback. Many routines then write a value under the "Fixed" key of
''' config\BCPConfig.xml only after the commit, and some first check sys.columns or table row counts
''' so they change nothing when the state already exists. Several routines drop and recreate the
''' same views (FONTRULE, MENTSUKE, PTM) in different shapes, so whichever runs last decides that
''' view's columns. tblViewList and tblSearch rows are written with fixed IDs, so these routines
''' must agree with each other.
''' </summary>
Module mdBugFix


    ''' <summary>
    ''' Rebuilds FONTRULE with ten per-rule counts and then replaces every tblViewList row of lType
    ''' 10 with eighteen fixed rows that point at the view's columns, all in one transaction. After
    ''' a commit it writes ErrorRowCheckColumnFontRule=5 under MasterList and reloads the
    ''' configuration. gf_BugFix_viewFontRule builds a one-count version of the same view and list,
    ''' and gf_BugFix_YubinBarCode_ViewReCreate rebuilds this ten-count version, so the order these
    ''' run in decides the final shape.
    ''' </summary>
    Public Sub gf_BugFix_FontRule(ByRef DBCon As clsDBConnection)
        ' bRtn carries the result of the previous step; each later statement runs only while it is
        ' still True, and its final value chooses between commit and rollback.
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        ' The transaction opens before the drop, so the drop, the create and the list rows are
        ' committed together or undone together.
        DBCon.DBBeginTransaction()

        ' Each RULEnCNT comes from the derived table RULEn, and RULEn counts rows with lRuleNo =
        ' n-1: RULE1 counts lRuleNo 0 and RULE10 counts lRuleNo 9. For example, three tblFontRule
        ' rows with lRuleNo 2 for one pattern, side and file give RULE3CNT = 3 on that pattern's
        ' row.
        sSQL += "create View FONTRULE as Select PTM.*,BUN1.sData as sBunrui1Name,BUN2.sData as sBunrui2Name,RULE1.CNT as RULE1CNT,RULE2.CNT AS RULE2CNT,RULE3.CNT AS RULE3CNT,RULE4.CNT AS RULE4CNT,RULE5.CNT AS RULE5CNT,RULE6.CNT AS RULE6CNT,RULE7.CNT AS RULE7CNT,RULE8.CNT AS RULE8CNT,RULE9.CNT AS RULE9CNT,RULE10.CNT AS RULE10CNT"
        sSQL += " FROM"
        ' PTM.* expands to tblPattern's columns as they are when the view is created; columns
        ' added to tblPattern later do not appear in FONTRULE until the view is created again.
        sSQL += " (SELECT * From tblPattern) AS PTM"
        sSQL += " Left Join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID"
        ' BUN2 is matched through BUN1.lID as well as PTM.lBunrui2ID, so sBunrui2Name is filled
        ' only when the first-level row exists and the second-level row belongs to it.
        sSQL += " Left Join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID And PTM.lBunrui2ID = BUN2.lID"
        sSQL += " Left OUTER JOIN"
        ' Each rule subquery groups by pattern, print side and file name, and the join uses all
        ' three, so the same pattern ID on another side or with another file is counted
        ' separately. Because the join is an outer join, a pattern with no rows for that rule
        ' number gets NULL in RULEnCNT, not 0.
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 0) Group By lPatternID, lPrintSide, sFileName) AS RULE1 ON PTM.lID = RULE1.lPatternID And PTM.lPrintSide = RULE1.lPrintSide And PTM.sFileName = RULE1.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 1) Group By lPatternID, lPrintSide, sFileName) AS RULE2 ON PTM.lID = RULE2.lPatternID And PTM.lPrintSide = RULE2.lPrintSide And PTM.sFileName = RULE2.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 2) Group By lPatternID, lPrintSide, sFileName) AS RULE3 ON PTM.lID = RULE3.lPatternID And PTM.lPrintSide = RULE3.lPrintSide And PTM.sFileName = RULE3.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 3) Group By lPatternID, lPrintSide, sFileName) AS RULE4 ON PTM.lID = RULE4.lPatternID And PTM.lPrintSide = RULE4.lPrintSide And PTM.sFileName = RULE4.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 4) Group By lPatternID, lPrintSide, sFileName) AS RULE5 ON PTM.lID = RULE5.lPatternID And PTM.lPrintSide = RULE5.lPrintSide And PTM.sFileName = RULE5.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 5) Group By lPatternID, lPrintSide, sFileName) AS RULE6 ON PTM.lID = RULE6.lPatternID And PTM.lPrintSide = RULE6.lPrintSide And PTM.sFileName = RULE6.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 6) Group By lPatternID, lPrintSide, sFileName) AS RULE7 ON PTM.lID = RULE7.lPatternID And PTM.lPrintSide = RULE7.lPrintSide And PTM.sFileName = RULE7.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 7) Group By lPatternID, lPrintSide, sFileName) AS RULE8 ON PTM.lID = RULE8.lPatternID And PTM.lPrintSide = RULE8.lPrintSide And PTM.sFileName = RULE8.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 8) Group By lPatternID, lPrintSide, sFileName) AS RULE9 ON PTM.lID = RULE9.lPatternID And PTM.lPrintSide = RULE9.lPrintSide And PTM.sFileName = RULE9.sFileName LEFT OUTER Join"
        sSQL += " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 9) Group By lPatternID, lPrintSide, sFileName) AS RULE10 ON PTM.lID = RULE10.lPatternID And PTM.lPrintSide = RULE10.lPrintSide And PTM.sFileName = RULE10.sFileName"


        ' The create on the next line runs only when this drop reports success, so FONTRULE has to
        ' exist already for the view to be rebuilt.
        If bRtn = True Then bRtn = DBCon.QueryExecute("drop view FONTRULE", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        '一覧用選択肢の削除と再作成
        If bRtn = True Then bRtn = DBCon.QueryExecute("delete From tblViewList Where lType = 10", False)

        ' In each row, sDBColName has to name a column that FONTRULE returns, and lListNumber
        ' gives the column's position, running 1 to 18 in the same order as the IDs.
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1901,'ID',70,'ID','lID',1,1,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1902,'刷面',70,'刷面','lPrintSide',1,2,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1903,'方向',70,'方向','lWayOfWrite',1,3,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1904,'パターン名',300,'パターン名','sData',1,4,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1905,'ファイル名',300,'ファイル名','sFileName',1,5,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1906,'分類１',200,'分類１','sBunrui1Name',1,6,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1907,'分類２',200,'分類２','sBunrui2Name',1,7,10,0,0)", False)
        ' Rows 1908 to 1917 bind RULE1CNT through RULE10CNT, which exist only in the ten-count
        ' shape of FONTRULE created above, so these rows and that view text must change together.
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1908,'ルール１',100,'ルール１','RULE1CNT',1,8,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1909,'ルール２',100,'ルール２','RULE2CNT',1,9,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1910,'ルール３',100,'ルール３','RULE3CNT',1,10,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1911,'ルール４',100,'ルール４','RULE4CNT',1,11,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1912,'ルール５',100,'ルール５','RULE5CNT',1,12,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1913,'ルール６',100,'ルール６','RULE6CNT',1,13,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1914,'ルール７',100,'ルール７','RULE7CNT',1,14,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1915,'ルール８',100,'ルール８','RULE8CNT',1,15,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1916,'ルール９',100,'ルール９','RULE9CNT',1,16,10,0,0)", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1917,'ルール１０',100,'ルール１０','RULE10CNT',1,17,10,0,0)", False)
        ' This row points at lBunrui1ID, a tblPattern column that reaches the view through PTM.*.
        ' Unlike the other rows it has lOutput 0 and lHiddenCol 1.
        If bRtn = True Then bRtn = DBCon.QueryExecute("insert into tblViewList(lID, sName, lListWidth, sListTitle, sDBColName, lOutput, lListNumber, lType, lAlign, lHiddenCol) values (1918,'分類１ID',100,'分類１ID','lBunrui1ID',0,18,10,0,1)", False)

        If bRtn = True Then
            ' The database commit comes before the XML edit; if the edit throws, the view and list
            ' rows stay committed but the config value is not written.
            DBCon.DBCommit()

            Dim sKeyList As List(Of String) = New List(Of String)
            Dim sSectionList As List(Of String) = New List(Of String)
            Dim sParamList As List(Of String) = New List(Of String)

            ' The three lists are passed side by side to EditXML, so entries at the same index
            ' belong together; here each list holds one entry.
            sKeyList.Add("MasterList")
            sSectionList.Add("ErrorRowCheckColumnFontRule")
            sParamList.Add("5")
            ' The path is built from the application domain's base directory, so the file changed
            ' is the config folder under the running program's own base directory.
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
            ' Within this module only this routine calls LoadConfig after editing, so the new
            ' MasterList value is read into the in-memory settings straight away.
            clsXML.LoadConfig()
        Else
            ' Because the drop ran inside the transaction, the rollback also restores the previous
            ' FONTRULE definition.
            DBCon.DBRollBack()
        End If

    End Sub


    ''' <summary>
    ''' Adds a dLastPrintDate entry to the lType 3 CSV export definitions and a matching CSV import
    ''' column. It does nothing if the export entry already exists. No config value is written;
    ''' running it again is a no-op only because of the count check.
    ''' </summary>
    Public Sub gf_BugFix_MUBP_AddLastPrintDate(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        'DB操作クラス
        Dim dtCheck As clsDataTable = New clsDataTable("tblCSVExportDef", Nothing)
        ' Only tblCSVExportDef is checked. When that row exists, the tblCsvImportColumn insert is
        ' skipped as well, whatever that table holds.
        Dim WhereText As String = "sDBColName='dLastPrintDate' and lType=3"

        '通常用にSELECT
        Dim lCnt As Integer = dtCheck.DBSelectCount(WhereText)

        ' Any count above zero ends the routine before a transaction is opened.
        If lCnt > 0 Then
            '既にフィールドが追加されている場合はそのまま終了
            Exit Sub
        End If

        DBCon.DBBeginTransaction()

        '項目追加
        If bRtn Then bRtn = DBCon.QueryExecute("insert into tblCSVExportDef(lID,sName,sDBColName,sHeaderColName,lDBColType,lType,lSort,lOutput) values (2030,'通常用','dLastPrintDate','最終出力日',2,3,30,1)", False)
        ' The literal 0032 is read by SQL as the integer 32, the same value as this row's lSort.
        If bRtn Then bRtn = DBCon.QueryExecute("insert into tblCsvImportColumn(lID,sName,sDBColName,lSort,lType,lDisableConvert) values (0032,'最終出力日','dLastPrintDate',32,1,1)", False)

        ' A failure in either insert rolls back both, so the export entry and the import column
        ' are added together or not at all.
        If bRtn = True Then
            DBCon.DBCommit()
        Else
            DBCon.DBRollBack()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the RRK view so that each history record appears as one row: front-side data
    ''' (lPrintSide 0) under plain names and back-side data (lPrintSide 1) under names with the ura_
    ''' prefix. After a commit it writes viewRRK=1 under Fixed.
    ''' </summary>
    Public Sub gf_BugFix_viewRRK(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        DBCon.DBBeginTransaction()
        'RRKの作成
        sSQL += "create view RRK as"
        sSQL += " select "

        ' The front columns are listed by name and the back columns are aliased with ura_, because
        ' both halves are built from the same tables and would otherwise have clashing column
        ' names.
        sSQL += " OMOTE.lID,OMOTE.lMoskmID,OMOTE.dMoskmDate,OMOTE.sMoskmKaisyaNm,OMOTE.sMoskmKaisyaBusyo,OMOTE.sMoskmNameSei,OMOTE.sMoskmNameMei,OMOTE.lPrintSide,OMOTE.lOutSide,OMOTE.lGenkoID,OMOTE.sBiko,OMOTE.dLastPrintDate,OMOTE.lMoskmNum,OMOTE.sSeisakuTanto,OMOTE.sOrgaID,OMOTE.sSyainNo,OMOTE.sMeishiNo,OMOTE.sBikoSeisaku,OMOTE.sDeliveryTo,OMOTE.sBusho,OMOTE.sBikoHacchu,OMOTE.dHasoDate,OMOTE.dLastCSVDate,OMOTE.sHaisoID,OMOTE.sHaisoName,OMOTE.sHaisoSendName,OMOTE.sHaisoYubin,OMOTE.sHaisoAdd1,OMOTE.sHaisoAdd2,OMOTE.sHaisoAdd3,OMOTE.sHaisoContact,OMOTE.sSeikyuID,OMOTE.sSeikyuName,OMOTE.sOrderNo,OMOTE.lHaisoType,OMOTE.lPrice,OMOTE.lBunrui1ID,OMOTE.lBunrui2ID,OMOTE.sBunrui1Name,OMOTE.sBunrui2Name,OMOTE.lPatternID,OMOTE.sPatternName,OMOTE.sKaisyaNm,OMOTE.sSosikiNm,OMOTE.sBusyoNm1,OMOTE.sBusyoNm2,OMOTE.sBusyoNm3,OMOTE.sYakuNm1,OMOTE.sYakuNm2,OMOTE.sSikakuNm1,OMOTE.sSikakuNm2,OMOTE.sRubiSei,OMOTE.sRubiMei,OMOTE.sNameSei,OMOTE.sNameMei,OMOTE.lNameOut,OMOTE.sKeitai,OMOTE.sKeitai2,OMOTE.sKeitai3,OMOTE.sPasoID,OMOTE.sEmail,OMOTE.sEmail2,OMOTE.sEmail3,OMOTE.sVmail,OMOTE.sURL,OMOTE.sFree1,OMOTE.sFree2,OMOTE.sFree3,OMOTE.sFree4,OMOTE.sFree5,OMOTE.sFree6,OMOTE.sFree7,OMOTE.sFree8,OMOTE.sFree9,OMOTE.sFree10,OMOTE.lJidori,OMOTE.sAddressNm1,OMOTE.sYubin1,OMOTE.sAddressA1,OMOTE.sAddressB1,OMOTE.sAddressC1,OMOTE.sTelA1,OMOTE.sTelB1,OMOTE.sFax1,OMOTE.sAddressNm2,OMOTE.sYubin2,OMOTE.sAddressA2,OMOTE.sAddressB2,OMOTE.sAddressC2,OMOTE.sTelA2,OMOTE.sTelB2,OMOTE.sFax2,OMOTE.sAddressNm3,OMOTE.sYubin3,OMOTE.sAddressA3,OMOTE.sAddressB3,OMOTE.sAddressC3,OMOTE.sTelA3,OMOTE.sTelB3,OMOTE.sFax3,OMOTE.sTelFaxD1,OMOTE.sTelFaxE1,OMOTE.sTelFaxF1,OMOTE.sTelFaxD2,OMOTE.sTelFaxE2,OMOTE.sTelFaxF2,OMOTE.sTelFaxD3,OMOTE.sTelFaxE3,OMOTE.sTelFaxF3,OMOTE.sParts1,OMOTE.sParts2,OMOTE.sParts3,OMOTE.sParts4,OMOTE.sParts5,OMOTE.sParts6,OMOTE.sParts7,OMOTE.sParts8,OMOTE.sParts9,OMOTE.sParts10,OMOTE.sPartsKoyu,OMOTE.sPartsSentaku1,OMOTE.sPartsSentaku2,OMOTE.sPartsSentaku3,OMOTE.sPartsSentaku4,URA.lBunrui1ID AS ura_lBunrui1ID,URA.lBunrui2ID AS ura_lBunrui2ID,URA.sBunrui1Name AS ura_sBunrui1Name,URA.sBunrui2Name AS ura_sBunrui2Name,URA.lPatternID AS ura_lPatternID,URA.sPatternName AS ura_sPatternName,URA.sKaisyaNm AS ura_sKaisyaNm,URA.sSosikiNm AS ura_sSosikiNm,URA.sBusyoNm1 AS ura_sBusyoNm1,URA.sBusyoNm2 AS ura_sBusyoNm2,URA.sBusyoNm3 AS ura_sBusyoNm3,URA.sYakuNm1 AS ura_sYakuNm1"
        sSQL += ",URA.sYakuNm2 AS ura_sYakuNm2,URA.sSikakuNm1 AS ura_sSikakuNm1,URA.sSikakuNm2 AS ura_sSikakuNm2,URA.sRubiSei AS ura_sRubiSei,URA.sRubiMei AS ura_sRubiMei,URA.sNameSei AS ura_sNameSei,URA.sNameMei AS ura_sNameMei,URA.lNameOut AS ura_lNameOut,URA.sKeitai AS ura_sKeitai,URA.sKeitai2 AS ura_sKeitai2,URA.sKeitai3 AS ura_sKeitai3,URA.sPasoID AS ura_sPasoID,URA.sEmail AS ura_sEmail,URA.sEmail2 AS ura_sEmail2,URA.sEmail3 AS ura_sEmail3,URA.sVmail AS ura_sVmail,URA.sURL AS ura_sURL,URA.sFree1 AS ura_sFree1,URA.sFree2 AS ura_sFree2,URA.sFree3 AS ura_sFree3,URA.sFree4 AS ura_sFree4,URA.sFree5 AS ura_sFree5,URA.sFree6 AS ura_sFree6,URA.sFree7 AS ura_sFree7,URA.sFree8 AS ura_sFree8,URA.sFree9 AS ura_sFree9,URA.sFree10 AS ura_sFree10,URA.lJidori AS ura_lJidori,URA.sAddressNm1 AS ura_sAddressNm1,URA.sYubin1 AS ura_sYubin1,URA.sAddressA1 AS ura_sAddressA1,URA.sAddressB1 AS ura_sAddressB1,URA.sAddressC1 AS ura_sAddressC1,URA.sTelA1 AS ura_sTelA1,URA.sTelB1 AS ura_sTelB1,URA.sFax1 AS ura_sFax1,URA.sAddressNm2 AS ura_sAddressNm2,URA.sYubin2 AS ura_sYubin2,URA.sAddressA2 AS ura_sAddressA2,URA.sAddressB2 AS ura_sAddressB2,URA.sAddressC2 AS ura_sAddressC2,URA.sTelA2 AS ura_sTelA2,URA.sTelB2 AS ura_sTelB2,URA.sFax2 AS ura_sFax2,URA.sAddressNm3 AS ura_sAddressNm3,URA.sYubin3 AS ura_sYubin3,URA.sAddressA3 AS ura_sAddressA3,URA.sAddressB3 AS ura_sAddressB3,URA.sAddressC3 AS ura_sAddressC3,URA.sTelA3 AS ura_sTelA3,URA.sTelB3 AS ura_sTelB3,URA.sFax3 AS ura_sFax3,URA.sTelFaxD1 AS ura_sTelFaxD1,URA.sTelFaxE1 AS ura_sTelFaxE1,URA.sTelFaxF1 AS ura_sTelFaxF1,URA.sTelFaxD2 AS ura_sTelFaxD2,URA.sTelFaxE2 AS ura_sTelFaxE2,URA.sTelFaxF2 AS ura_sTelFaxF2,URA.sTelFaxD3 AS ura_sTelFaxD3,URA.sTelFaxE3 AS ura_sTelFaxE3,URA.sTelFaxF3 AS ura_sTelFaxF3,URA.sParts1 AS ura_sParts1,URA.sParts2 AS ura_sParts2,URA.sParts3 AS ura_sParts3,URA.sParts4 AS ura_sParts4,URA.sParts5 AS ura_sParts5,URA.sParts6 AS ura_sParts6,URA.sParts7 AS ura_sParts7,URA.sParts8 AS ura_sParts8,URA.sParts9 AS ura_sParts9,URA.sParts10 AS ura_sParts10,URA.sPartsKoyu AS ura_sPartsKoyu,URA.sPartsSentaku1 AS ura_sPartsSentaku1,URA.sPartsSentaku2 AS ura_sPartsSentaku2,URA.sPartsSentaku3 AS ura_sPartsSentaku3,URA.sPartsSentaku4 AS ura_sPartsSentaku4"

        ' The front subquery brings the whole tblRirekiMoskm row (MSK.*) together with the
        ' content, address and parts columns, and the classification IDs and names looked up
        ' through the pattern.
        sSQL += " from(select MSK.*,GNK.lPatternID,GNK.sPatternName,GNK.sKaisyaNm,GNK.sSosikiNm,GNK.sBusyoNm1,GNK.sBusyoNm2,GNK.sBusyoNm3,GNK.sYakuNm1,GNK.sYakuNm2,GNK.sSikakuNm1,GNK.sSikakuNm2,GNK.sRubiSei,GNK.sRubiMei,GNK.sNameSei,GNK.sNameMei,GNK.lNameOut,GNK.sKeitai,GNK.sKeitai2,GNK.sKeitai3,GNK.sPasoID,GNK.sEmail,GNK.sEmail2,GNK.sEmail3,GNK.sVmail,GNK.sURL,GNK.sFree1,GNK.sFree2,GNK.sFree3,GNK.sFree4,GNK.sFree5,GNK.sFree6,GNK.sFree7,GNK.sFree8,GNK.sFree9,GNK.sFree10,GNK.lJidori,ADR.sAddressNm1,ADR.sYubin1,ADR.sAddressA1,ADR.sAddressB1,ADR.sAddressC1,ADR.sTelA1,ADR.sTelB1,ADR.sFax1,ADR.sAddressNm2,ADR.sYubin2,ADR.sAddressA2,ADR.sAddressB2,ADR.sAddressC2,ADR.sTelA2,ADR.sTelB2,ADR.sFax2,ADR.sAddressNm3,ADR.sYubin3,ADR.sAddressA3,ADR.sAddressB3,ADR.sAddressC3,ADR.sTelA3,ADR.sTelB3,ADR.sFax3,ADR.sTelFaxD1,ADR.sTelFaxE1,ADR.sTelFaxF1,ADR.sTelFaxD2,ADR.sTelFaxE2,ADR.sTelFaxF2,ADR.sTelFaxD3,ADR.sTelFaxE3,ADR.sTelFaxF3,PRT.sParts1,PRT.sParts2,PRT.sParts3,PRT.sParts4,PRT.sParts5,PRT.sParts6,PRT.sParts7,PRT.sParts8,PRT.sParts9,PRT.sParts10,PRT.sPartsKoyu,PRT.sPartsSentaku1,PRT.sPartsSentaku2,PRT.sPartsSentaku3,PRT.sPartsSentaku4,PTM.lBunrui1ID,PTM.lBunrui2ID,BUN1.sData as sBunrui1Name,BUN2.sData as sBunrui2Name"
        ' These are inner joins, so a history record appears in the view only if it has content,
        ' address and parts rows for the same ID and print side; if any one of them is missing,
        ' the whole record drops out.
        sSQL += " from tblRirekiMoskm MSK inner join tblRirekiGenko GNK on MSK.lID = GNK.lID"
        sSQL += " inner join tblRirekiAddress ADR on GNK.lID = ADR.lID and GNK.lPrintSide = ADR.lPrintSide"
        sSQL += " inner join tblRirekiPartsFile PRT on GNK.lID = PRT.lID and GNK.lPrintSide = PRT.lPrintSide"
        ' The pattern is matched on both ID and print side with a left join, so a record whose
        ' pattern no longer exists still appears, with NULL classification IDs and names.
        sSQL += " left join tblPattern PTM on GNK.lPatternID = PTM.lID and GNK.lPrintSide = PTM.lPrintSide"
        sSQL += " left join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID"
        sSQL += " left join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID and PTM.lBunrui2ID = BUN2.lID"
        ' The front half keeps only lPrintSide 0, and the outer join to the back half keeps
        ' single-sided records, whose ura_ columns are then NULL.
        sSQL += " where GNK.lPrintSide = 0)OMOTE left outer join ("

        ' The back half does not join tblRirekiMoskm, so the request columns come only from the
        ' front half; lGenkoID is selected here but is not in the outer column list.
        sSQL += " select GNK.lID,GNK.lGenkoID,GNK.lPatternID,GNK.sPatternName,GNK.sKaisyaNm,GNK.sSosikiNm,GNK.sBusyoNm1,GNK.sBusyoNm2,GNK.sBusyoNm3,GNK.sYakuNm1,GNK.sYakuNm2,GNK.sSikakuNm1,GNK.sSikakuNm2,GNK.sRubiSei,GNK.sRubiMei,GNK.sNameSei,GNK.sNameMei,GNK.lNameOut,GNK.sKeitai,GNK.sKeitai2,GNK.sKeitai3,GNK.sPasoID,GNK.sEmail,GNK.sEmail2,GNK.sEmail3,GNK.sVmail,GNK.sURL,GNK.sFree1,GNK.sFree2,GNK.sFree3,GNK.sFree4,GNK.sFree5,GNK.sFree6,GNK.sFree7,GNK.sFree8,GNK.sFree9,GNK.sFree10,GNK.lJidori,ADR.sAddressNm1,ADR.sYubin1,ADR.sAddressA1,ADR.sAddressB1,ADR.sAddressC1,ADR.sTelA1,ADR.sTelB1,ADR.sFax1,ADR.sAddressNm2,ADR.sYubin2,ADR.sAddressA2,ADR.sAddressB2,ADR.sAddressC2,ADR.sTelA2,ADR.sTelB2,ADR.sFax2,ADR.sAddressNm3,ADR.sYubin3,ADR.sAddressA3,ADR.sAddressB3,ADR.sAddressC3,ADR.sTelA3,ADR.sTelB3,ADR.sFax3,ADR.sTelFaxD1,ADR.sTelFaxE1,ADR.sTelFaxF1,ADR.sTelFaxD2,ADR.sTelFaxE2,ADR.sTelFaxF2,ADR.sTelFaxD3,ADR.sTelFaxE3,ADR.sTelFaxF3,PRT.sParts1,PRT.sParts2,PRT.sParts3,PRT.sParts4,PRT.sParts5,PRT.sParts6,PRT.sParts7,PRT.sParts8,PRT.sParts9,PRT.sParts10,PRT.sPartsKoyu,PRT.sPartsSentaku1,PRT.sPartsSentaku2,PRT.sPartsSentaku3,PRT.sPartsSentaku4,PTM.lBunrui1ID,PTM.lBunrui2ID,BUN1.sData as sBunrui1Name,BUN2.sData as sBunrui2Name"

        sSQL += " from tblRirekiGenko GNK "
        sSQL += " inner join tblRirekiAddress ADR on GNK.lID = ADR.lID and GNK.lPrintSide = ADR.lPrintSide"
        sSQL += " inner join tblRirekiPartsFile PRT on GNK.lID = PRT.lID and GNK.lPrintSide = PRT.lPrintSide"
        sSQL += " left join tblPattern PTM on GNK.lPatternID = PTM.lID and GNK.lPrintSide = PTM.lPrintSide"
        sSQL += " left join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID"
        sSQL += " left join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID and PTM.lBunrui2ID = BUN2.lID"
        sSQL += " where GNK.lPrintSide = 1"
        ' The halves are paired on lID alone. If two side-1 rows shared one lID, the front row
        ' would appear twice, once with each back row.
        sSQL += ")URA  on OMOTE.lID = URA.lID"


        ' As with FONTRULE, the create runs only after this drop succeeds, so RRK has to exist
        ' already.
        If bRtn = True Then bRtn = DBCon.QueryExecute("drop view RRK", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        If bRtn = True Then
            ' The Fixed/viewRRK value is written only after the commit; after a rollback it stays
            ' unwritten.
            DBCon.DBCommit()

            Dim sKeyList As List(Of String) = New List(Of String)
            Dim sSectionList As List(Of String) = New List(Of String)
            Dim sParamList As List(Of String) = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("viewRRK")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)

        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Recreates MENTSUKE as the distinct pairs of trimmed display name and sMentsukeID from
    ''' tblMentsuke, then writes viewMentsuke=1. gf_BugFix_UraLocate creates this view with an extra
    ''' sUraMentsukeID column, so running this routine after that one leaves the view without it.
    ''' </summary>
    Public Sub gf_BugFix_viewMentsuke(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        DBCon.DBBeginTransaction()
        'MENTSUKEの作成
        sSQL += "create view MENTSUKE as "
        ' A name that ends in ")" and is longer than eight characters loses its last eight
        ' characters. For example, 'ABCD(123456)' (length 12) is cut to its first 4 characters,
        ' 'ABCD'. 'ABCD' is kept whole because it does not end in ")", and '(123456)' is kept
        ' whole because 8-8 is not above zero. DISTINCT then merges rows that become identical
        ' after trimming.
        sSQL += "Select distinct SUBSTRING(sData,1,CASE WHEN LEN(sData)-8 <= 0 OR SUBSTRING(sData,LEN(sData),1) <> ')' THEN LEN(sData) ELSE LEN(sData)-8 END) as sMentsukeName,sMentsukeID from tblMentsuke"

        ' The drop must succeed before the create runs; on failure both are rolled back.
        If bRtn = True Then bRtn = DBCon.QueryExecute("drop view MENTSUKE", False)
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        If bRtn = True Then
            ' The value is written under Fixed only after the commit.
            DBCon.DBCommit()

            Dim sKeyList As List(Of String) = New List(Of String)
            Dim sSectionList As List(Of String) = New List(Of String)
            Dim sParamList As List(Of String) = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("viewMentsuke")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)


        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Adds two tblSearch rows for the lOrderNo column and renames matching tblViewList titles, but
    ''' only when no tblSearch row already uses lOrderNo. The Fixed/UnicornOrderNo value is written
    ''' both after a successful insert and when the rows already existed; it is skipped only after a
    ''' rollback.
    ''' </summary>
    Public Sub gf_BugFix_PBS(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim snno As String = ""

        'DB操作クラス
        Dim dtSearch As clsDataTable = New clsDataTable("tblSearch", Nothing)
        ' The guard matches sDBName 'lOrderNo' in any tblSearch row, whatever its lID or
        ' lSearchType.
        Dim WhereText As String = "sDBName ='lOrderNo'"

        '項目数のSELECT
        Dim lCnt As Integer = dtSearch.DBSelectCount(WhereText)

        ' Transaction work happens only when the count is zero.
        If lCnt = 0 Then
            DBCon.DBBeginTransaction()

            '項目追加
            If bRtn Then bRtn = DBCon.QueryExecute("insert into tblSearch(lID,lSort,sColumn,lType,sDBName,sComboList,sTableName,lSearchType) values (33,33,'Unicorn発注番号',4,'lOrderNo','','tblEPOCH',0)", False)
            ' This row differs from the previous one only in lID (20026 against 33), lSort (31
            ' against 33) and lSearchType (20 against 0).
            If bRtn Then bRtn = DBCon.QueryExecute("insert into tblSearch(lID,lSort,sColumn,lType,sDBName,sComboList,sTableName,lSearchType) values (20026,31,'Unicorn発注番号',4,'lOrderNo','','tblEPOCH',20)", False)
            ' The update renames every tblViewList row whose title equals the old label, in every
            ' list type, not only rows tied to lOrderNo.
            If bRtn Then bRtn = DBCon.QueryExecute("update tblViewList set sListTitle='Unicorn発注番号' where sListTitle='注文No'", False)

            If bRtn = True Then
                DBCon.DBCommit()
            Else
                DBCon.DBRollBack()
                ' Leaving here skips the config write below, so the next run tries the inserts
                ' again.
                Exit Sub
            End If
        End If

        ' Reached both after a commit and when the count check found existing rows.
        Dim sKeyList As List(Of String) = New List(Of String)
        Dim sSectionList As List(Of String) = New List(Of String)
        Dim sParamList As List(Of String) = New List(Of String)

        sKeyList.Add("Fixed")
        sSectionList.Add("UnicornOrderNo")
        sParamList.Add("1")
        clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)


    End Sub

    ''' <summary>
    ''' Adds any of the four postal-barcode column-set columns and the colour column that tblPattern
    ''' lacks, in one transaction. Each column's presence is read from sys.columns first, so columns
    ''' that already exist are not altered again. No config value is written; only the column check
    ''' prevents repeats.
    ''' </summary>
    Public Sub gf_BugFix_YubinBarCode(ByRef DBCon As clsDBConnection)
        clsLog.Debug("START **********", Nothing)
        Dim sLogText As String = ""
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        'DB操作クラス
        Dim dtCheckYubin As clsDataTable = New clsDataTable("sys.columns", Nothing)

        ' A True value in these flags means the column is missing and has to be added.
        Dim bYubin1 As Boolean = False                          ' 郵便バーコードセット1の列が無い
        Dim bYubin2 As Boolean = False                          ' 郵便バーコードセット2の列が無い
        Dim bYubin3 As Boolean = False                          ' 郵便バーコードセット3の列が無い
        Dim bYubin4 As Boolean = False                          ' 郵便バーコードセット4の列が無い
        Dim bYubinColor As Boolean = False                      ' 郵便バーコードの色がない

        '========================================================================
        '郵便バーコードセットの項目名を持っていない場合に追加
        '========================================================================
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColumn1'") = 0 Then bYubin1 = True
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColumn2'") = 0 Then bYubin2 = True
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColumn3'") = 0 Then bYubin3 = True
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColumn4'") = 0 Then bYubin4 = True
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColor'") = 0 Then bYubinColor = True
        ' The flag values are logged before any change so a run's decisions can be traced.
        sLogText = "bYubinColumn1=" & bYubin1
        sLogText &= ",bYubinColumn2=" & bYubin2
        sLogText &= ",bYubinColumn3=" & bYubin3
        sLogText &= ",bYubinColumn4=" & bYubin4
        sLogText &= ",bYubinClolor=" & bYubinColor
        clsLog.Debug(sLogText, Nothing)

        ' A transaction opens only when at least one column is missing; otherwise only a log line
        ' is written.
        If bYubin1 Or bYubin2 Or bYubin3 Or bYubin4 Or bYubinColor Then
            clsLog.Debug("DBトランザクションの開始", Nothing)
            DBCon.DBBeginTransaction()
            '追加が必要な場合
            If bYubin1 And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblPattern ADD sYubinColumn1 nvarchar(20)", True)
            End If
            ' Each ALTER runs only if its own column is missing and no earlier ALTER failed. For
            ' example, when only column 3 and the colour are missing, exactly two ALTERs run.
            If bYubin2 And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblPattern ADD sYubinColumn2 nvarchar(20)", True)
            End If
            If bYubin3 And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblPattern ADD sYubinColumn3 nvarchar(20)", True)
            End If
            If bYubin4 And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblPattern ADD sYubinColumn4 nvarchar(20)", True)
            End If
            ' The colour column is created as nvarchar(10), shorter than the nvarchar(20) of the
            ' four set columns.
            If bYubinColor And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblPattern ADD sYubinColor nvarchar(10)", True)
            End If

            ' A rollback also removes any column added earlier in this run, so the next run sees
            ' those columns as missing and tries again.
            If bRtn = True Then
                clsLog.Debug("DBコミット", Nothing)
                DBCon.DBCommit()
            Else
                clsLog.Debug("DBロールバック", Nothing)
                DBCon.DBRollBack()
            End If

        Else
            ' Reached when all five columns already exist.
            clsLog.Debug("郵便バーコード用項目が既に追加されているので何もしないで終了", Nothing)
        End If

        clsLog.Debug("E N D **********", Nothing)

    End Sub

    ''' <summary>
    ''' When tblPattern already has sYubinColumn1, recreates the ten-count FONTRULE view and the PTM
    ''' view in one transaction, so that their PTM.* picks up the added tblPattern columns. After a
    ''' commit it writes YubinBarcodeView=1. If the column is absent, nothing is changed and no
    ''' value is written, so a later run can still do the work.
    ''' </summary>
    Public Sub gf_BugFix_YubinBarCode_ViewReCreate(ByRef DBCon As clsDBConnection)
        clsLog.Debug("START **********", Nothing)

        Dim sLogText As String = ""
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        'DB操作クラス
        Dim dtCheckYubin As clsDataTable = New clsDataTable("sys.columns", Nothing)

        Dim bYubin1 As Boolean = False               '郵便バーコードセット1の列有り

        '郵便バーコードを持っているかチェック
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblPattern') and name='sYubinColumn1'") <> 0 Then bYubin1 = True

        ' All view work and the config write are inside this branch.
        If bYubin1 = True Then

            clsLog.Debug("DBトランザクションの開始", Nothing)
            DBCon.DBBeginTransaction()

            '--------------------------------------------------------------------------------------------------------------------------
            '郵便バーコードを持っている場合はtblPattern(テーブル)を操作しているので、tblPattern(テーブル)から作成しているtblPattern(VIEW)にも、BaseViewを参照してるFONTRULE(VIEW)にも
            '影響する。
            'DeSignerUpdateでも更新していないため、gf_BugFixで更新する。
            '--------------------------------------------------------------------------------------------------------------------------

            'FONTRULE viewの再作成
            '項目が追加されているので項目の追加は何もしない
            '念のためViewを作成し直す
            Dim sSQL2 As String = ""                     ' SQL文設定用
            '---------------------------------------------------------------------------------------------------------------------------------
            '視点を再作成
            '---------------------------------------------------------------------------------------------------------------------------------
            sSQL2 = ""
            ' The view text is the same as in gf_BugFix_FontRule, so both need the same changes.
            ' It replaces the one-count shape from gf_BugFix_viewFontRule, where RULE1CNT counts
            ' all rules. Here RULE1CNT counts only lRuleNo 0: a pattern with two rule-0 rows and
            ' three rule-4 rows shows 5 before and 2 after.
            sSQL2 &= "create View FONTRULE as Select PTM.*,BUN1.sData as sBunrui1Name,BUN2.sData as sBunrui2Name,RULE1.CNT as RULE1CNT,RULE2.CNT AS RULE2CNT,RULE3.CNT AS RULE3CNT,RULE4.CNT AS RULE4CNT,RULE5.CNT AS RULE5CNT,RULE6.CNT AS RULE6CNT,RULE7.CNT AS RULE7CNT,RULE8.CNT AS RULE8CNT,RULE9.CNT AS RULE9CNT,RULE10.CNT AS RULE10CNT"
            sSQL2 &= " FROM"
            sSQL2 &= " (SELECT * From tblPattern) AS PTM"
            sSQL2 &= " Left Join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID"
            sSQL2 &= " Left Join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID And PTM.lBunrui2ID = BUN2.lID"
            sSQL2 &= " Left OUTER JOIN"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 0) Group By lPatternID, lPrintSide, sFileName) AS RULE1 ON PTM.lID = RULE1.lPatternID And PTM.lPrintSide = RULE1.lPrintSide And PTM.sFileName = RULE1.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 1) Group By lPatternID, lPrintSide, sFileName) AS RULE2 ON PTM.lID = RULE2.lPatternID And PTM.lPrintSide = RULE2.lPrintSide And PTM.sFileName = RULE2.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 2) Group By lPatternID, lPrintSide, sFileName) AS RULE3 ON PTM.lID = RULE3.lPatternID And PTM.lPrintSide = RULE3.lPrintSide And PTM.sFileName = RULE3.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 3) Group By lPatternID, lPrintSide, sFileName) AS RULE4 ON PTM.lID = RULE4.lPatternID And PTM.lPrintSide = RULE4.lPrintSide And PTM.sFileName = RULE4.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 4) Group By lPatternID, lPrintSide, sFileName) AS RULE5 ON PTM.lID = RULE5.lPatternID And PTM.lPrintSide = RULE5.lPrintSide And PTM.sFileName = RULE5.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 5) Group By lPatternID, lPrintSide, sFileName) AS RULE6 ON PTM.lID = RULE6.lPatternID And PTM.lPrintSide = RULE6.lPrintSide And PTM.sFileName = RULE6.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 6) Group By lPatternID, lPrintSide, sFileName) AS RULE7 ON PTM.lID = RULE7.lPatternID And PTM.lPrintSide = RULE7.lPrintSide And PTM.sFileName = RULE7.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 7) Group By lPatternID, lPrintSide, sFileName) AS RULE8 ON PTM.lID = RULE8.lPatternID And PTM.lPrintSide = RULE8.lPrintSide And PTM.sFileName = RULE8.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 8) Group By lPatternID, lPrintSide, sFileName) AS RULE9 ON PTM.lID = RULE9.lPatternID And PTM.lPrintSide = RULE9.lPrintSide And PTM.sFileName = RULE9.sFileName LEFT OUTER Join"
            sSQL2 &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT From tblFontRule Where (lRuleNo = 9) Group By lPatternID, lPrintSide, sFileName) AS RULE10 ON PTM.lID = RULE10.lPatternID And PTM.lPrintSide = RULE10.lPrintSide And PTM.sFileName = RULE10.sFileName"

            ' FONTRULE has to exist for its drop, and therefore its rebuild, to succeed.
            If bRtn = True Then bRtn = DBCon.QueryExecute("drop view FONTRULE", False)
            If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL2, False)

            sSQL2 = ""
            ' The view is named PTM, the same as the table alias used inside it. It returns
            ' tblPattern's columns plus both classification names and the name from tblDaishi.
            sSQL2 &= "create View PTM as"
            sSQL2 &= " Select"
            sSQL2 &= " PTM.*,"
            sSQL2 &= " BUN1.sData as sBunrui1Name,"
            sSQL2 &= " BUN2.sData As sBunrui2Name,"
            sSQL2 &= " DAISHI.sName as sDaishiName"
            sSQL2 &= " From tblPattern PTM "
            sSQL2 &= " Left Join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID "
            sSQL2 &= " Left Join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID And PTM.lBunrui2ID = BUN2.lID"
            ' The left join on lDaishiID keeps patterns whose lDaishiID has no match in tblDaishi,
            ' with sDaishiName NULL.
            sSQL2 &= " Left Join tblDaishi DAISHI on PTM.lDaishiID = DAISHI.lID"

            ' The PTM view is rebuilt in the same transaction as FONTRULE, so a failure here also
            ' rolls back the FONTRULE rebuild.
            If bRtn = True Then bRtn = DBCon.QueryExecute("drop view PTM", False)
            If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL2, False)


            If bRtn = True Then
                clsLog.Debug("DBコミット", Nothing)
                ' The config value is written only after both views commit.
                DBCon.DBCommit()

                Dim sKeyList As List(Of String) = New List(Of String)
                Dim sSectionList As List(Of String) = New List(Of String)
                Dim sParamList As List(Of String) = New List(Of String)

                '今回のBugFixを立てる
                sKeyList.Add("Fixed")
                ' The section name YubinBarcodeView marks that the view rebuild has been done.
                sSectionList.Add("YubinBarcodeView")
                sParamList.Add("1")
                clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)

            Else
                clsLog.Debug("DBロールバック", Nothing)
                DBCon.DBRollBack()
            End If

        End If

        clsLog.Debug("E N D **********", Nothing)

    End Sub

    ''' <summary>
    ''' Runs only when tblMentsuke is empty. It loads MenPtrn.dat, removes any blocks named NONYOKO
    ''' or NONTATE, adds fresh 91×55 and 55×91 single-panel blocks, saves the file, and then inserts
    ''' one tblMentsuke row. The file is saved before the database insert, so if the insert fails
    ''' the saved file stays changed while the table stays empty.
    ''' </summary>
    Public Sub gf_BugFix_LE(ByRef DBCon As clsDBConnection)
        clsLog.Debug("START **********", Nothing)

        Dim sLogText As String = ""
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""
        ' MPLst holds the file's blocks in memory between FileLoad and FileSave.
        Dim MPLst As clsMentsukeList = New clsMentsukeList


        '一覧から削除してから新規追加

        Dim MGR As clsDataTable = New clsDataTable("tblMentsuke", Nothing)
        '初回起動でない場合はここで終了
        Dim start_id = MGR.DBSelectCount("")

        ' Any existing row ends the routine with nothing changed.
        If start_id > 0 Then
            sLogText = "面付けマスタにデータが登録済み=初回起動ではない ので処理終了"
            sLogText &= "[iRtn=" & start_id & "]"
            clsLog.Debug(sLogText, Nothing)
            clsLog.Debug("E N D **********", Nothing)
            Exit Sub
        End If


        ' A failed load ends the routine before the file or the table is touched.
        If MPLst.FileLoad(mdCommon.gf_FileFolder_Get("MenPtrn.dat", False)) = False Then
            sLogText = "面付けファイルの読み込みに失敗"
            clsLog.Debug(sLogText, Nothing)
            clsLog.Debug("E N D **********", Nothing)
            Exit Sub
        End If

        ' Up to ten passes each check both names and call FindBlock with True when a match is
        ' found, so existing blocks with these names are dealt with before the new ones are added.
        For start_id = 1 To 10
            If MPLst.FindBlock("NONYOKO", False) IsNot Nothing Then
                clsLog.Debug("当炉済み[menptrn.dat]の[NONYOKO]の削除", Nothing)
                MPLst.FindBlock("NONYOKO", True)
            End If

            If MPLst.FindBlock("NONTATE", False) IsNot Nothing Then
                clsLog.Debug("当炉済み[menptrn.dat]の[NONTATE]の削除", Nothing)
                MPLst.FindBlock("NONTATE", True)
            End If

        Next

        ' Both blocks are filled in completely here before they are added to the list.
        Dim bl As clsMentsukeBlock = New clsMentsukeBlock
        Dim bl2 As clsMentsukeBlock = New clsMentsukeBlock

        With bl
            ._sName = "NONYOKO"
            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0
            ' Paper is 91 by 55 and the panel size copies it, with one panel across and one down,
            ' no trim-mark offset and a mark of zero size; bl2 swaps the width and height.
            ._iPaperSize_X = 91
            ._iPaperSize_Y = 55
            ._iTanmenSize_X = ._iPaperSize_X
            ._iTanmenSize_Y = ._iPaperSize_Y
            ._iTanmen_XNum = 1
            ._iTanmen_YNum = 1
            ._iMarkWidth = 0
            ._iMarkHeight = 0
            ._iMarkFromLeft = 0
            ._iMarkFromBottom = 0
        End With

        With bl2
            ._sName = "NONTATE"
            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0
            ._iPaperSize_X = 55
            ._iPaperSize_Y = 91
            ._iTanmenSize_X = ._iPaperSize_X
            ._iTanmenSize_Y = ._iPaperSize_Y
            ._iTanmen_XNum = 1
            ._iTanmen_YNum = 1
            ._iMarkWidth = 0
            ._iMarkHeight = 0
            ._iMarkFromLeft = 0
            ._iMarkFromBottom = 0
        End With


        ' Blocks are added in the order NONYOKO, then NONTATE.
        clsLog.Debug("[menptrn.dat]へ[NONYOKO]の追加", Nothing)
        MPLst.Add_Block(bl)

        clsLog.Debug("[menptrn.dat]へ[NONTATE]の追加", Nothing)
        MPLst.Add_Block(bl2)

        ' If saving fails, the routine ends before the database insert, so tblMentsuke stays empty
        ' and the whole routine runs again next time.
        If MPLst.FileSave(mdCommon.gf_FileFolder_Get("MenPtrn.dat", True)) = False Then
            sLogText = "面付けファイルの保存に失敗"
            clsLog.Debug(sLogText, Nothing)
            clsLog.Debug("E N D **********", Nothing)
            Exit Sub
        End If

        clsLog.Debug("DBトランザクションの開始", Nothing)
        ' The transaction covers only the single insert.
        DBCon.DBBeginTransaction()

        ' Inserts a tblMentsuke row with lID 1 and sMentsukeID 'NON'. While this row is missing,
        ' the routine repeats on later runs, rewriting the two blocks in the file each time.
        bRtn = DBCon.QueryExecute("insert into tblMentsuke(lID,sMentsukeID,sData,lMaxCnt,lOutput) values(1,'NON','単面',1,1)", True)

        ' On rollback the table stays empty, so the first-run check passes again next time.
        If bRtn = True Then
            clsLog.Debug("DBコミット", Nothing)
            DBCon.DBCommit()
        Else
            clsLog.Debug("DBロールバック", Nothing)
            DBCon.DBRollBack()
        End If


        clsLog.Debug("E N D **********", Nothing)
    End Sub

    ''' <summary>
    ''' Adds sUraMentsukeID and lUraAngle to tblMentsuke when either is missing, and recreates
    ''' MENTSUKE with sUraMentsukeID in one transaction. It then fills the new columns on existing
    ''' rows in a second transaction. When both columns already exist, nothing is changed; no config
    ''' value is written.
    ''' </summary>
    Public Sub gf_BugFix_UraLocate(ByRef DBCon As clsDBConnection)
        clsLog.Debug("START **********", Nothing)
        Dim sLogText As String = ""
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        'DB操作クラス
        Dim dtCheckYubin As clsDataTable = New clsDataTable("sys.columns", Nothing)

        ' A True value means the column is absent and has to be added.
        Dim bUraMentsuke As Boolean = False                          ' 裏面面付けの列が無い
        Dim bUraAngle As Boolean = False                          ' 裏面角度の列が無い

        '========================================================================
        '裏面面付けの項目名を持っていない場合に追加
        '========================================================================
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblMentsuke') and name='sUraMentsukeID'") = 0 Then bUraMentsuke = True
        ' The two checks are independent, so a table that already has one of the columns gets only
        ' the other one added.
        If dtCheckYubin.DBSelectCount("object_id= OBJECT_ID('tblMentsuke') and name='lUraAngle'") = 0 Then bUraAngle = True
        sLogText = "bUraMentsukeID=" & bUraMentsuke
        sLogText &= ",bUraAngle=" & bUraAngle
        clsLog.Debug(sLogText, Nothing)

        ' Both transactions below are inside this branch, so neither runs when both columns
        ' already exist.
        If bUraMentsuke Or bUraAngle Then
            clsLog.Debug("DBトランザクションの開始", Nothing)
            DBCon.DBBeginTransaction()
            '追加が必要な場合
            If bUraMentsuke And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblMentsuke ADD sUraMentsukeID nvarchar(50) NULL", True)
            End If
            ' The angle column is nullable, so existing rows hold NULL until the second
            ' transaction sets them to 0.
            If bUraAngle And bRtn Then
                '存在しないので追加
                bRtn = DBCon.QueryExecute("ALTER TABLE tblMentsuke ADD lUraAngle int NULL", True)
            End If
            '△▼MENTSUKE VIEWにフィールドを追加▼△
            If bRtn Then bRtn = DBCon.QueryExecute("drop view MENTSUKE", False)

            ' The view is rebuilt inside the column-adding transaction because it selects
            ' sUraMentsukeID, which exists only after the ALTER above.
            Dim sSQL2 As String
            sSQL2 = ""
            sSQL2 += "create view MENTSUKE as "
            ' Uses the same name-trimming expression as gf_BugFix_viewMentsuke, with
            ' sUraMentsukeID added. DISTINCT now works on three columns, so one name and ID with
            ' two different back-side IDs gives two rows.
            sSQL2 += "Select distinct SUBSTRING(sData,1,CASE WHEN LEN(sData)-8 <= 0 OR SUBSTRING(sData,LEN(sData),1) <> ')' THEN LEN(sData) ELSE LEN(sData)-8 END) as sMentsukeName,sMentsukeID,sUraMentsukeID from tblMentsuke"
            ' The create runs only if the drop of MENTSUKE, and any ALTERs, succeeded.
            If bRtn Then bRtn = DBCon.QueryExecute(sSQL2, False)
            '△▼MENTSUKE VIEWにフィールドを追加▼△

            If bRtn = True Then
                clsLog.Debug("DBコミット", Nothing)
                ' After this commit, the columns and the new view exist even if the second
                ' transaction later fails.
                DBCon.DBCommit()
            Else
                clsLog.Debug("DBロールバック", Nothing)
                DBCon.DBRollBack()
            End If
            '========================================================================
            '両面設定追加による既存データの初期設定
            '========================================================================
            clsLog.Debug("DBトランザクションの開始", Nothing)
            ' This second transaction opens even after a rollback; bRtn is then False, so both
            ' updates are skipped and the rollback branch is taken.
            DBCon.DBBeginTransaction()
            ' A separate transaction sets sUraMentsukeID to '' and lUraAngle to 0 on every row,
            ' each only when its column was added here and the first transaction committed.
            If bRtn And bUraMentsuke Then bRtn = DBCon.QueryExecute("update tblMentsuke set sUraMentsukeID=''", True)
            If bRtn And bUraAngle Then bRtn = DBCon.QueryExecute("update tblMentsuke set lUraAngle=0", True)
            ' A failure in either update undoes both, leaving the added columns NULL on existing
            ' rows.
            If bRtn = True Then
                clsLog.Debug("DBコミット", Nothing)
                DBCon.DBCommit()
            Else
                clsLog.Debug("DBロールバック", Nothing)
                DBCon.DBRollBack()
            End If
        Else
            ' Reached only when both columns were already present.
            clsLog.Debug("裏面面付けが既に追加されているので何もしないで終了", Nothing)
        End If
        clsLog.Debug("E N D **********", Nothing)
    End Sub

    ''' <summary>
    ''' Recreates FONTRULE with a single count covering all rules, and replaces every tblViewList
    ''' row of lType 10 with nine rows whose one rule column is bound to RULE1CNT. After a commit it
    ''' writes viewFONTRULE=1. This is the opposite shape to gf_BugFix_FontRule.
    ''' </summary>
    Public Sub gf_BugFix_viewFontRule(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQL As String = ""

        DBCon.DBBeginTransaction()

        ' The drop is sent before the new text is built; the create still runs only if the drop
        ' succeeded.
        If bRtn = True Then bRtn = DBCon.QueryExecute("drop view FONTRULE", False)

        sSQL = ""
        sSQL &= "create view FONTRULE as"
        ' With no lRuleNo filter, RULE1CNT counts every rule row for the pattern, side and file.
        ' For example, two rows with lRuleNo 0 and three with lRuleNo 4 give 5.
        sSQL &= " SELECT PTM.*,BUN1.sData as sBunrui1Name,BUN2.sData as sBunrui2Name,RULE1.CNT as RULE1CNT FROM"
        sSQL &= " (SELECT * FROM  tblPattern) AS PTM"
        sSQL &= " left join tblBunrui1 BUN1 on PTM.lBunrui1ID = BUN1.lID"
        sSQL &= " left join tblBunrui2 BUN2 on BUN1.lID = BUN2.lBunrui1ID and PTM.lBunrui2ID = BUN2.lID"
        sSQL &= " left outer join"
        sSQL &= " (SELECT lPatternID, lPrintSide, sFileName, COUNT(lRowNo) AS CNT FROM tblFontRule"
        ' Grouping and joining on pattern, print side and file name keep counts separate per side
        ' and file, and patterns without rules get NULL.
        sSQL &= " GROUP BY lPatternID, lPrintSide, sFileName) AS RULE1 ON PTM.lID = RULE1.lPatternID AND PTM.lPrintSide = RULE1.lPrintSide AND PTM.sFileName = RULE1.sFileName"

        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        '一覧用選択肢の削除と再作成
        If bRtn = True Then bRtn = DBCon.QueryExecute("delete from tblViewList where lType=" & 10, False)

        ' Rows that are also in gf_BugFix_FontRule keep the same IDs and values; IDs 1909 to 1917
        ' are not recreated, so after the delete above they no longer exist.
        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1901,'ID',70,'ID','lID',1,1,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1902,'刷面',70,'刷面','lPrintSide',1,2,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1903,'方向',70,'方向','lWayOfWrite',1,3,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1904,'パターン名',300,'パターン名','sData',1,4,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1905,'ファイル名',300,'ファイル名','sFileName',1,5,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1906,'分類１',200,'分類１','sBunrui1Name',1,6,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1907,'分類２',200,'分類２','sBunrui2Name',1,7,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        ' This is the only rule column in the list; it reads the all-rules count.
        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1908,'ルール',100,'ルール','RULE1CNT',1,8,10,0,0)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        ' The hidden lBunrui1ID row keeps lListNumber 18, which leaves a gap after position 8.
        sSQL = "insert into tblViewList(lID,sName,lListWidth,sListTitle,sDBColName,lOutput,lListNumber,lType,lAlign,lHiddenCol) values (1918,'分類１ID',100,'分類１ID','lBunrui1ID',0,18,10,0,1)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQL, False)

        If bRtn = True Then
            ' The config value is written only after the view and list rows commit.
            DBCon.DBCommit()

            Dim sKeyList As List(Of String) = New List(Of String)
            Dim sSectionList As List(Of String) = New List(Of String)
            Dim sParamList As List(Of String) = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("viewFONTRULE")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)

        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Reads a SQL script from sFileName, splits it into batches at lines that read "go", runs each
    ''' batch in one transaction, and after a commit writes RRKCSV=1. A missing or unreadable file
    ''' ends the routine silently with no value written, so it can run again later.
    ''' </summary>
    Public Sub gf_BugFix_RRKCSV(ByRef DBCon As clsDBConnection, ByVal sFileName As String)
        Dim bRtn As Boolean = True
        Dim sSQLBuf As String = ""          'SQL文(選択中行)
        Dim strLine As List(Of String) = New List(Of String)        '読込行データ
        Dim strSQL As List(Of String) = New List(Of String)        '読込行データ

        ' This check comes first, so nothing is opened or changed when the file is absent.
        If System.IO.File.Exists(sFileName) = False Then
            Exit Sub
        End If

        ' The lines are read into strLine; a False result ends the routine.
        If mdFile.gf_TextFile_Open(sFileName, strLine, "Default") = False Then
            Exit Sub
        End If

        sSQLBuf = ""
        For Each line In strLine
            ' A separator line must be exactly "go" in any letter case after ToLower; a line such
            ' as "go " with a trailing space, or " GO", is joined into the SQL instead.
            If line.ToLower = "go" Then
                ' Carriage-return/line-feed pairs and tabs are removed from the whole batch,
                ' including any inside string literals.
                sSQLBuf = sSQLBuf.Replace(vbCrLf, "")
                sSQLBuf = sSQLBuf.Replace(vbTab, "")
                strSQL.Add(sSQLBuf)
                sSQLBuf = ""
            Else
                ' Each line is prefixed with a space, so lines stay separated after joining and
                ' every batch starts with a space.
                sSQLBuf &= " " & line
            End If
        Next
        ' Saves the last batch when the file does not end with a "go" line.
        If sSQLBuf <> "" Then
            sSQLBuf = sSQLBuf.Replace(vbCrLf, "")
            sSQLBuf = sSQLBuf.Replace(vbTab, "")
            strSQL.Add(sSQLBuf)
        End If

        ' The count is zero only when the file yields no lines; each "go" line adds an entry even
        ' when the batch before it is empty.
        If strSQL.Count = 0 Then
            Exit Sub
        End If

        DBCon.DBBeginTransaction()

        ' Batches run in file order, and after the first failure the rest are skipped and
        ' everything already run is rolled back.
        For Each sql As String In strSQL
            If bRtn = True Then bRtn = DBCon.QueryExecute(sql, False)
        Next

        If bRtn = True Then
            ' RRKCSV=1 is written only after every batch has committed.
            DBCon.DBCommit()

            Dim sKeyList As List(Of String) = New List(Of String)
            Dim sSectionList As List(Of String) = New List(Of String)
            Dim sParamList As List(Of String) = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("RRKCSV")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Sets tblRirekiMoskm.sMeishiNo to nvarchar(4) allowing NULL, and writes RirekiMeishiNo=1
    ''' after a commit. There is no check of the column's current type, so each call issues the
    ''' ALTER again.
    ''' </summary>
    Public Sub gf_BugFix_RirekiMeishiNo(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQLBuf As String = ""          'SQL文(選択中行)

        DBCon.DBBeginTransaction()

        ' Existing values have to fit the new type for the ALTER to succeed; a failure rolls back
        ' and leaves the config value unwritten.
        sSQLBuf = "alter table tblRirekiMoskm alter column sMeishiNo nvarchar(4) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        If bRtn = True Then
            DBCon.DBCommit()

            ' The lists are declared without As, so their type, List(Of String), is inferred from
            ' the New expression.
            Dim sKeyList = New List(Of String)
            Dim sSectionList = New List(Of String)
            Dim sParamList = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("RirekiMeishiNo")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Sets tblSearch.sDBName to nvarchar(200) and then inserts search row 25034, whose sDBName
    ''' holds ten comma-separated column names; after a commit it writes MYPLUS_Sort=1.
    ''' gf_BugFix_Nohin_Sort also writes lID 25034.
    ''' </summary>
    Public Sub gf_BugFix_MYPlus_Sort(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQLBuf As String = ""          'SQL文(選択中行)

        DBCon.DBBeginTransaction()

        ' The ALTER has to come before the insert: the ten names and nine commas come to 117
        ' characters, which the column must be able to hold.
        sSQLBuf = "alter table tblSearch alter column sDBName nvarchar(200) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        ' The insert has no existence check, so whether a second call fails depends on tblSearch's
        ' keys.
        sSQLBuf = "insert into tblSearch(lID, lSort, sColumn, lType, sDBName, sComboList, sTableName, lSearchType) values(25034,34,'申込会社＋配送先',13,'sMoskmKaisyaNm,sHaisoID,sHaisoName,sHaisoSendName,sHaisoYubin,sHaisoAdd1,sHaisoAdd2,sHaisoAdd3,sHaisoContact,sOrderNo','','',25)"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        If bRtn = True Then
            ' The config value is written only after both statements commit.
            DBCon.DBCommit()

            Dim sKeyList = New List(Of String)
            Dim sSectionList = New List(Of String)
            Dim sParamList = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("MYPLUS_Sort")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
        Else
            DBCon.DBRollBack()
        End If

    End Sub

    ''' <summary>
    ''' Reads the Report_RePageColumn setting, adds ",lMoskmID desc", and then either inserts search
    ''' row 25034 (after setting sDBName to nvarchar(200)) or updates that row's sDBName, depending
    ''' on bInsert. After a commit it writes Nohin_Sort=1. An empty setting ends the routine before
    ''' any transaction, so no value is written.
    ''' </summary>
    Public Sub gf_BugFix_Nohin_Sort(ByRef DBCon As clsDBConnection, ByVal bInsert As Boolean)
        Dim bRtn As Boolean = True
        Dim sSQLBuf As String = ""          'SQL文(選択中行)
        Dim sNohinSorttext = mdCommon.gf_Config_Get(ConfigKeys.Report_RePageColumn)
        If sNohinSorttext <> "" Then
            ' For example, a setting of "sHaisoID" becomes "sHaisoID,lMoskmID desc", so rows are
            ' ordered by lMoskmID descending within each sHaisoID.
            sNohinSorttext &= ",lMoskmID desc"
        Else
            Exit Sub
        End If

        DBCon.DBBeginTransaction()

        ' bInsert is decided by the caller; nothing here checks whether row 25034 already exists.
        If bInsert Then
            sSQLBuf = "alter table tblSearch alter column sDBName nvarchar(200) NULL"
            If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)
            ' Single quotes in the setting are doubled before it is placed in the SQL literal, so
            ' a value such as a'b is stored as a'b rather than ending the literal early.
            sSQLBuf = "insert into tblSearch(lID, lSort, sColumn, lType, sDBName, sComboList, sTableName, lSearchType) values(25034,34,'納品書と同じ',13,'" & sNohinSorttext.Replace("'", "''") & "','','',25)"
            If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        Else
            ' The update branch does not alter the column, so sDBName has to be wide enough
            ' already, for example from gf_BugFix_MYPlus_Sort or an earlier insert run.
            sSQLBuf = "update tblSearch set sDBName = '" & sNohinSorttext.Replace("'", "''") & "' where lID=25034"
            If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)
        End If

        If bRtn = True Then
            ' The config value is written after either branch commits.
            DBCon.DBCommit()

            Dim sKeyList = New List(Of String)
            Dim sSectionList = New List(Of String)
            Dim sParamList = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("Nohin_Sort")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
        Else
            DBCon.DBRollBack()
        End If
    End Sub


    ''' <summary>
    ''' Sets six delivery-related columns of tblRirekiMoskm to nullable nvarchar types, 100
    ''' characters for name, send-to name and the three address lines and 50 for the contact, in one
    ''' transaction. After a commit it writes RirekiHaiso=1. There is no check of the current types.
    ''' </summary>
    Public Sub gf_BugFix_RirekiHaiso(ByRef DBCon As clsDBConnection)
        Dim bRtn As Boolean = True
        Dim sSQLBuf As String = ""          'SQL文(選択中行)

        DBCon.DBBeginTransaction()

        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoName nvarchar(100) NULL"
        ' After a failed ALTER, the later ALTERs are skipped and the earlier ones are rolled back,
        ' so the six columns change together or not at all.
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoSendName nvarchar(100) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoAdd1 nvarchar(100) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoAdd2 nvarchar(100) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoAdd3 nvarchar(100) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        ' The contact column gets nvarchar(50), unlike the nvarchar(100) of the other five.
        sSQLBuf = "alter table tblRirekiMoskm alter column sHaisoContact nvarchar(50) NULL"
        If bRtn = True Then bRtn = DBCon.QueryExecute(sSQLBuf, False)

        If bRtn = True Then
            ' The config value is written only after all six ALTERs commit.
            DBCon.DBCommit()

            Dim sKeyList = New List(Of String)
            Dim sSectionList = New List(Of String)
            Dim sParamList = New List(Of String)

            sKeyList.Add("Fixed")
            sSectionList.Add("RirekiHaiso")
            sParamList.Add("1")
            clsXML.EditXML(System.AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", sKeyList, sSectionList, sParamList, True, True)
        Else
            DBCon.DBRollBack()
        End If

    End Sub

End Module
