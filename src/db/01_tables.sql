-- BizCardPro schema for PostgreSQL 15 (stands in for the SQL Server database; see stubs/sqlserver).
-- Names are written in the code's mixed case; unquoted, PostgreSQL folds them to lower case.
-- Strings are varchar(n) so DataTable.MaxLength matches the input checks (mdCommon.DBColumnTypeCheck).
-- State: the startup repairs of mdBugFix are already applied (tblPattern postal-barcode columns,
-- tblMentsuke back-side columns, tblRireki* column widths, wide tblSearch.sDBName).

-- 申込(受注) 1行/注文。lPrintSide: 0 片面 1 両面
CREATE TABLE tblMoskm (
    lMoskmID integer NOT NULL,
    dMoskmDate timestamp DEFAULT '1980-01-01',
    sMoskmKaisyaNm varchar(100) DEFAULT '',
    sMoskmKaisyaBusyo varchar(100) DEFAULT '',
    sMoskmNameSei varchar(50) DEFAULT '',
    sMoskmNameMei varchar(50) DEFAULT '',
    lPrintSide integer DEFAULT 0,
    lOutSide integer DEFAULT 0,
    lGenkoID integer DEFAULT 0,
    sBiko varchar(1000) DEFAULT '',
    dLastPrintDate timestamp DEFAULT '1980-01-01',
    lMoskmNum integer DEFAULT 0,
    sSeisakuTanto varchar(50) DEFAULT '',
    sOrgaID varchar(50) DEFAULT '',
    sSyainNo varchar(50) DEFAULT '',
    sMeishiNo varchar(4) DEFAULT '',
    sBikoSeisaku varchar(1000) DEFAULT '',
    sDeliveryTo varchar(500) DEFAULT '',
    sBusho varchar(100) DEFAULT '',
    sBikoHacchu varchar(1000) DEFAULT '',
    dHasoDate timestamp DEFAULT '1980-01-01',
    dLastCSVDate timestamp DEFAULT '1980-01-01',
    sHaisoID varchar(50) DEFAULT '',
    sHaisoName varchar(100) DEFAULT '',
    sHaisoSendName varchar(100) DEFAULT '',
    sHaisoYubin varchar(10) DEFAULT '',
    sHaisoAdd1 varchar(100) DEFAULT '',
    sHaisoAdd2 varchar(100) DEFAULT '',
    sHaisoAdd3 varchar(100) DEFAULT '',
    sHaisoContact varchar(50) DEFAULT '',
    sSeikyuID varchar(50) DEFAULT '',
    sSeikyuName varchar(100) DEFAULT '',
    sOrderNo varchar(50) DEFAULT '',
    lHaisoType integer DEFAULT 0,
    lPrice integer DEFAULT 0,
    iGaijiFlg integer DEFAULT 0,
    iErrorFlg integer DEFAULT 0,
    iOrderSheetPrint integer DEFAULT 0,
    lDeliveryType integer DEFAULT 0,
    sSeikyuCodeK varchar(50) DEFAULT '',
    sSeikyuName1 varchar(100) DEFAULT '',
    sSeikyuName2 varchar(100) DEFAULT '',
    sSeikyuName3 varchar(100) DEFAULT '',
    sSeikyuContact varchar(50) DEFAULT '',
    sMailID varchar(100) DEFAULT '',
    PRIMARY KEY (lMoskmID)
);

-- 原稿 (面ごと: lPrintSide 0 表 1 裏)
CREATE TABLE tblGenko (
    lGenkoID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    lPatternID integer DEFAULT 0,
    sPatternName varchar(100) DEFAULT '',
    sKaisyaNm varchar(100) DEFAULT '',
    sSosikiNm varchar(100) DEFAULT '',
    sBusyoNm1 varchar(100) DEFAULT '',
    sBusyoNm2 varchar(100) DEFAULT '',
    sBusyoNm3 varchar(100) DEFAULT '',
    sYakuNm1 varchar(100) DEFAULT '',
    sYakuNm2 varchar(100) DEFAULT '',
    sSikakuNm1 varchar(100) DEFAULT '',
    sSikakuNm2 varchar(100) DEFAULT '',
    sRubiSei varchar(50) DEFAULT '',
    sRubiMei varchar(50) DEFAULT '',
    sNameSei varchar(50) DEFAULT '',
    sNameMei varchar(50) DEFAULT '',
    lNameOut integer DEFAULT 0,
    sKeitai varchar(30) DEFAULT '',
    sKeitai2 varchar(30) DEFAULT '',
    sKeitai3 varchar(30) DEFAULT '',
    sPasoID varchar(50) DEFAULT '',
    sEmail varchar(100) DEFAULT '',
    sEmail2 varchar(100) DEFAULT '',
    sEmail3 varchar(100) DEFAULT '',
    sVmail varchar(100) DEFAULT '',
    sURL varchar(200) DEFAULT '',
    sFree1 varchar(500) DEFAULT '',
    sFree2 varchar(500) DEFAULT '',
    sFree3 varchar(500) DEFAULT '',
    sFree4 varchar(500) DEFAULT '',
    sFree5 varchar(500) DEFAULT '',
    sFree6 varchar(500) DEFAULT '',
    sFree7 varchar(500) DEFAULT '',
    sFree8 varchar(500) DEFAULT '',
    sFree9 varchar(500) DEFAULT '',
    sFree10 varchar(500) DEFAULT '',
    lJidori integer DEFAULT 0,
    sRubiType varchar(10) DEFAULT '',
    PRIMARY KEY (lGenkoID, lPrintSide)
);

CREATE TABLE tblAddress (
    lGenkoID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    sAddressNm1 varchar(100) DEFAULT '',
    sYubin1 varchar(10) DEFAULT '',
    sAddressA1 varchar(200) DEFAULT '',
    sAddressB1 varchar(200) DEFAULT '',
    sAddressC1 varchar(200) DEFAULT '',
    sTelA1 varchar(30) DEFAULT '',
    sTelB1 varchar(30) DEFAULT '',
    sFax1 varchar(30) DEFAULT '',
    sAddressNm2 varchar(100) DEFAULT '',
    sYubin2 varchar(10) DEFAULT '',
    sAddressA2 varchar(200) DEFAULT '',
    sAddressB2 varchar(200) DEFAULT '',
    sAddressC2 varchar(200) DEFAULT '',
    sTelA2 varchar(30) DEFAULT '',
    sTelB2 varchar(30) DEFAULT '',
    sFax2 varchar(30) DEFAULT '',
    sAddressNm3 varchar(100) DEFAULT '',
    sYubin3 varchar(10) DEFAULT '',
    sAddressA3 varchar(200) DEFAULT '',
    sAddressB3 varchar(200) DEFAULT '',
    sAddressC3 varchar(200) DEFAULT '',
    sTelA3 varchar(30) DEFAULT '',
    sTelB3 varchar(30) DEFAULT '',
    sFax3 varchar(30) DEFAULT '',
    sTelFaxD1 varchar(30) DEFAULT '',
    sTelFaxE1 varchar(30) DEFAULT '',
    sTelFaxF1 varchar(30) DEFAULT '',
    sTelFaxD2 varchar(30) DEFAULT '',
    sTelFaxE2 varchar(30) DEFAULT '',
    sTelFaxF2 varchar(30) DEFAULT '',
    sTelFaxD3 varchar(30) DEFAULT '',
    sTelFaxE3 varchar(30) DEFAULT '',
    sTelFaxF3 varchar(30) DEFAULT '',
    PRIMARY KEY (lGenkoID, lPrintSide)
);

CREATE TABLE tblPartsFile (
    lGenkoID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    sParts1 varchar(255) DEFAULT '',
    sParts2 varchar(255) DEFAULT '',
    sParts3 varchar(255) DEFAULT '',
    sParts4 varchar(255) DEFAULT '',
    sParts5 varchar(255) DEFAULT '',
    sParts6 varchar(255) DEFAULT '',
    sParts7 varchar(255) DEFAULT '',
    sParts8 varchar(255) DEFAULT '',
    sParts9 varchar(255) DEFAULT '',
    sParts10 varchar(255) DEFAULT '',
    sPartsKoyu varchar(255) DEFAULT '',
    sPartsSentaku1 varchar(255) DEFAULT '',
    sPartsSentaku2 varchar(255) DEFAULT '',
    sPartsSentaku3 varchar(255) DEFAULT '',
    sPartsSentaku4 varchar(255) DEFAULT '',
    PRIMARY KEY (lGenkoID, lPrintSide)
);

CREATE TABLE tblGenkoGaiji (
    lGenkoID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    lNo integer NOT NULL,
    sCol varchar(50) DEFAULT '',
    lCharIndex integer DEFAULT 0,
    sGaiji varchar(50) DEFAULT '',
    PRIMARY KEY (lGenkoID, lPrintSide, lNo)
);

-- 印刷履歴 (lID = 履歴ID; INSERT_RIREKI copies the MSD row into these)
CREATE TABLE tblRirekiMoskm (
    lID integer NOT NULL,
    lMoskmID integer DEFAULT 0,
    dMoskmDate timestamp DEFAULT '1980-01-01',
    sMoskmKaisyaNm varchar(100) DEFAULT '',
    sMoskmKaisyaBusyo varchar(100) DEFAULT '',
    sMoskmNameSei varchar(50) DEFAULT '',
    sMoskmNameMei varchar(50) DEFAULT '',
    lPrintSide integer DEFAULT 0,
    lOutSide integer DEFAULT 0,
    lGenkoID integer DEFAULT 0,
    sBiko varchar(1000) DEFAULT '',
    dLastPrintDate timestamp DEFAULT '1980-01-01',
    lMoskmNum integer DEFAULT 0,
    sSeisakuTanto varchar(50) DEFAULT '',
    sOrgaID varchar(50) DEFAULT '',
    sSyainNo varchar(50) DEFAULT '',
    sMeishiNo varchar(4) DEFAULT '',
    sBikoSeisaku varchar(1000) DEFAULT '',
    sDeliveryTo varchar(500) DEFAULT '',
    sBusho varchar(100) DEFAULT '',
    sBikoHacchu varchar(1000) DEFAULT '',
    dHasoDate timestamp DEFAULT '1980-01-01',
    dLastCSVDate timestamp DEFAULT '1980-01-01',
    sHaisoID varchar(50) DEFAULT '',
    sHaisoName varchar(100) DEFAULT '',
    sHaisoSendName varchar(100) DEFAULT '',
    sHaisoYubin varchar(10) DEFAULT '',
    sHaisoAdd1 varchar(100) DEFAULT '',
    sHaisoAdd2 varchar(100) DEFAULT '',
    sHaisoAdd3 varchar(100) DEFAULT '',
    sHaisoContact varchar(50) DEFAULT '',
    sSeikyuID varchar(50) DEFAULT '',
    sSeikyuName varchar(100) DEFAULT '',
    sOrderNo varchar(50) DEFAULT '',
    lHaisoType integer DEFAULT 0,
    lPrice integer DEFAULT 0,
    iGaijiFlg integer DEFAULT 0,
    iErrorFlg integer DEFAULT 0,
    iOrderSheetPrint integer DEFAULT 0,
    lDeliveryType integer DEFAULT 0,
    sSeikyuCodeK varchar(50) DEFAULT '',
    sSeikyuName1 varchar(100) DEFAULT '',
    sSeikyuName2 varchar(100) DEFAULT '',
    sSeikyuName3 varchar(100) DEFAULT '',
    sSeikyuContact varchar(50) DEFAULT '',
    lReprint integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblRirekiGenko (
    lID integer NOT NULL,
    lGenkoID integer DEFAULT 0,
    lPrintSide integer NOT NULL DEFAULT 0,
    lPatternID integer DEFAULT 0,
    sPatternName varchar(100) DEFAULT '',
    sKaisyaNm varchar(100) DEFAULT '',
    sSosikiNm varchar(100) DEFAULT '',
    sBusyoNm1 varchar(100) DEFAULT '',
    sBusyoNm2 varchar(100) DEFAULT '',
    sBusyoNm3 varchar(100) DEFAULT '',
    sYakuNm1 varchar(100) DEFAULT '',
    sYakuNm2 varchar(100) DEFAULT '',
    sSikakuNm1 varchar(100) DEFAULT '',
    sSikakuNm2 varchar(100) DEFAULT '',
    sRubiSei varchar(50) DEFAULT '',
    sRubiMei varchar(50) DEFAULT '',
    sNameSei varchar(50) DEFAULT '',
    sNameMei varchar(50) DEFAULT '',
    lNameOut integer DEFAULT 0,
    sKeitai varchar(30) DEFAULT '',
    sKeitai2 varchar(30) DEFAULT '',
    sKeitai3 varchar(30) DEFAULT '',
    sPasoID varchar(50) DEFAULT '',
    sEmail varchar(100) DEFAULT '',
    sEmail2 varchar(100) DEFAULT '',
    sEmail3 varchar(100) DEFAULT '',
    sVmail varchar(100) DEFAULT '',
    sURL varchar(200) DEFAULT '',
    sFree1 varchar(500) DEFAULT '',
    sFree2 varchar(500) DEFAULT '',
    sFree3 varchar(500) DEFAULT '',
    sFree4 varchar(500) DEFAULT '',
    sFree5 varchar(500) DEFAULT '',
    sFree6 varchar(500) DEFAULT '',
    sFree7 varchar(500) DEFAULT '',
    sFree8 varchar(500) DEFAULT '',
    sFree9 varchar(500) DEFAULT '',
    sFree10 varchar(500) DEFAULT '',
    lJidori integer DEFAULT 0,
    sRubiType varchar(10) DEFAULT '',
    PRIMARY KEY (lID, lPrintSide)
);

CREATE TABLE tblRirekiAddress (
    lID integer NOT NULL,
    lGenkoID integer DEFAULT 0,
    lPrintSide integer NOT NULL DEFAULT 0,
    sAddressNm1 varchar(100) DEFAULT '',
    sYubin1 varchar(10) DEFAULT '',
    sAddressA1 varchar(200) DEFAULT '',
    sAddressB1 varchar(200) DEFAULT '',
    sAddressC1 varchar(200) DEFAULT '',
    sTelA1 varchar(30) DEFAULT '',
    sTelB1 varchar(30) DEFAULT '',
    sFax1 varchar(30) DEFAULT '',
    sAddressNm2 varchar(100) DEFAULT '',
    sYubin2 varchar(10) DEFAULT '',
    sAddressA2 varchar(200) DEFAULT '',
    sAddressB2 varchar(200) DEFAULT '',
    sAddressC2 varchar(200) DEFAULT '',
    sTelA2 varchar(30) DEFAULT '',
    sTelB2 varchar(30) DEFAULT '',
    sFax2 varchar(30) DEFAULT '',
    sAddressNm3 varchar(100) DEFAULT '',
    sYubin3 varchar(10) DEFAULT '',
    sAddressA3 varchar(200) DEFAULT '',
    sAddressB3 varchar(200) DEFAULT '',
    sAddressC3 varchar(200) DEFAULT '',
    sTelA3 varchar(30) DEFAULT '',
    sTelB3 varchar(30) DEFAULT '',
    sFax3 varchar(30) DEFAULT '',
    sTelFaxD1 varchar(30) DEFAULT '',
    sTelFaxE1 varchar(30) DEFAULT '',
    sTelFaxF1 varchar(30) DEFAULT '',
    sTelFaxD2 varchar(30) DEFAULT '',
    sTelFaxE2 varchar(30) DEFAULT '',
    sTelFaxF2 varchar(30) DEFAULT '',
    sTelFaxD3 varchar(30) DEFAULT '',
    sTelFaxE3 varchar(30) DEFAULT '',
    sTelFaxF3 varchar(30) DEFAULT '',
    PRIMARY KEY (lID, lPrintSide)
);

CREATE TABLE tblRirekiPartsFile (
    lID integer NOT NULL,
    lGenkoID integer DEFAULT 0,
    lPrintSide integer NOT NULL DEFAULT 0,
    sParts1 varchar(255) DEFAULT '',
    sParts2 varchar(255) DEFAULT '',
    sParts3 varchar(255) DEFAULT '',
    sParts4 varchar(255) DEFAULT '',
    sParts5 varchar(255) DEFAULT '',
    sParts6 varchar(255) DEFAULT '',
    sParts7 varchar(255) DEFAULT '',
    sParts8 varchar(255) DEFAULT '',
    sParts9 varchar(255) DEFAULT '',
    sParts10 varchar(255) DEFAULT '',
    sPartsKoyu varchar(255) DEFAULT '',
    sPartsSentaku1 varchar(255) DEFAULT '',
    sPartsSentaku2 varchar(255) DEFAULT '',
    sPartsSentaku3 varchar(255) DEFAULT '',
    sPartsSentaku4 varchar(255) DEFAULT '',
    PRIMARY KEY (lID, lPrintSide)
);

-- Unicorn/PBS Web注文 (封筒; frmGenkoInput_Unicorn shows every column below)
CREATE TABLE tblEPOCH (
    lMoskmID integer NOT NULL,
    lOrderNo varchar(50) DEFAULT '',
    sOrderDate varchar(200) DEFAULT '',
    sMBSYosan varchar(200) DEFAULT '',
    sShohinCode varchar(200) DEFAULT '',
    sShohinName varchar(200) DEFAULT '',
    sShohinRyaku varchar(200) DEFAULT '',
    sShohinTani varchar(200) DEFAULT '',
    mTanka numeric(12,2) DEFAULT 0,
    lOrderNum integer DEFAULT 0,
    mKakaku numeric(12,2) DEFAULT 0,
    sSeikyuDate varchar(200) DEFAULT '',
    sNonyuDate varchar(200) DEFAULT '',
    sTokuisaki varchar(200) DEFAULT '',
    sTokuisakiShitenCode varchar(200) DEFAULT '',
    sTokuisakiBumonCode varchar(200) DEFAULT '',
    sKonyuID varchar(200) DEFAULT '',
    sKonyuName varchar(200) DEFAULT '',
    sKonyuJigyobaCode varchar(200) DEFAULT '',
    sKonyuYosanTaniCode varchar(200) DEFAULT '',
    sKonyuJigyoba varchar(200) DEFAULT '',
    sKonyuYosanTani varchar(200) DEFAULT '',
    sKonyuKyokuban varchar(200) DEFAULT '',
    sKonyuTel varchar(200) DEFAULT '',
    sKonyuGaisen varchar(200) DEFAULT '',
    sNonyuYubin varchar(200) DEFAULT '',
    sNonyuAdd1 varchar(200) DEFAULT '',
    sNonyuAdd2 varchar(200) DEFAULT '',
    sNonyuAdd3 varchar(200) DEFAULT '',
    sNonyuBusho varchar(200) DEFAULT '',
    sNonyuTanto varchar(200) DEFAULT '',
    sNonyuAreaCode varchar(200) DEFAULT '',
    sNonyuBoxNo varchar(200) DEFAULT '',
    sMeisaiGaiyo varchar(1000) DEFAULT '',
    sKonyuRenraku varchar(1000) DEFAULT '',
    sJyugyoinSei varchar(200) DEFAULT '',
    sJyugyoinMei varchar(200) DEFAULT '',
    sComment1 varchar(1000) DEFAULT '',
    sComment2 varchar(1000) DEFAULT '',
    lGaijiKubun integer DEFAULT 0,
    sGaijiCodeNo1 varchar(200) DEFAULT '',
    sGaijiIchi1 varchar(200) DEFAULT '',
    sGaijiCodeNo2 varchar(200) DEFAULT '',
    sGaijiIchi2 varchar(200) DEFAULT '',
    lUraKubun integer DEFAULT 0,
    sCIMarkNo varchar(200) DEFAULT '',
    sISONo varchar(200) DEFAULT '',
    sW_BuKojyo varchar(200) DEFAULT '',
    sW_Kamei varchar(200) DEFAULT '',
    sW_Yaku varchar(200) DEFAULT '',
    sW_BusinessSei varchar(200) DEFAULT '',
    sW_BusinessMei varchar(200) DEFAULT '',
    sW_RubiSei varchar(200) DEFAULT '',
    sW_RubiMei varchar(200) DEFAULT '',
    sW_Kaisya varchar(200) DEFAULT '',
    sW_BunsyaJigyoba varchar(200) DEFAULT '',
    sW_Yubin varchar(200) DEFAULT '',
    sW_Add varchar(200) DEFAULT '',
    sW_Building varchar(200) DEFAULT '',
    sW_Tel varchar(200) DEFAULT '',
    sW_Fax varchar(200) DEFAULT '',
    sW_Keitai varchar(200) DEFAULT '',
    sW_EMail varchar(200) DEFAULT '',
    sE_BusinessSei varchar(200) DEFAULT '',
    sE_BusinessMei varchar(200) DEFAULT '',
    sE_Yaku varchar(200) DEFAULT '',
    sE_Kamei varchar(200) DEFAULT '',
    sE_BuKojyo varchar(200) DEFAULT '',
    sE_Jigyoba varchar(200) DEFAULT '',
    sE_BunsyaHonbu varchar(200) DEFAULT '',
    sE_Kaisya varchar(200) DEFAULT '',
    sE_Building varchar(200) DEFAULT '',
    sE_Add varchar(200) DEFAULT '',
    sE_Tel varchar(200) DEFAULT '',
    sE_Fax varchar(200) DEFAULT '',
    sE_Keitai varchar(200) DEFAULT '',
    sE_EMail varchar(200) DEFAULT '',
    sW_URL varchar(200) DEFAULT '',
    sE_URL varchar(200) DEFAULT '',
    sFilePath varchar(1000) DEFAULT '',
    sGaijiCodeNo3 varchar(200) DEFAULT '',
    sGaijiCodeNo4 varchar(200) DEFAULT '',
    sGaijiIchi3 varchar(200) DEFAULT '',
    sGaijiIchi4 varchar(200) DEFAULT '',
    sGaijiShubetsu1 varchar(200) DEFAULT '',
    sGaijiShubetsu2 varchar(200) DEFAULT '',
    sGaijiShubetsu3 varchar(200) DEFAULT '',
    sGaijiShubetsu4 varchar(200) DEFAULT '',
    sReserve4 varchar(200) DEFAULT '',
    sReserve5 varchar(200) DEFAULT '',
    sDataShoriDate varchar(200) DEFAULT '',
    sDataShoriTime varchar(200) DEFAULT '',
    sKanryoDate varchar(200) DEFAULT '',
    sKanryoTime varchar(200) DEFAULT '',
    sW_Yubin2 varchar(200) DEFAULT '',
    sW_Add2 varchar(200) DEFAULT '',
    sW_Tel2 varchar(200) DEFAULT '',
    sW_Fax2 varchar(200) DEFAULT '',
    sW_Keitai2 varchar(200) DEFAULT '',
    sSyainNo varchar(200) DEFAULT '',
    sOrderPrintType varchar(200) DEFAULT '',
    lNum integer DEFAULT 0,
    sW_PtnNo varchar(200) DEFAULT '',
    sE_PtnNo varchar(200) DEFAULT '',
    sMeishiNo varchar(200) DEFAULT '',
    sDeliveryTo varchar(1000) DEFAULT '',
    sSeikyu varchar(200) DEFAULT '',
    sBikoHacchu varchar(1000) DEFAULT '',
    sMoskmTanto varchar(200) DEFAULT '',
    sOrgaID varchar(200) DEFAULT '',
    sMoskmKaisyaNm varchar(200) DEFAULT '',
    sMoskmKaisyaBusyo varchar(200) DEFAULT '',
    sMoskmNameSei varchar(200) DEFAULT '',
    sMoskmNameMei varchar(200) DEFAULT '',
    sBiko varchar(1000) DEFAULT '',
    sQRImagePass varchar(1000) DEFAULT '',
    PRIMARY KEY (lMoskmID)
);

CREATE TABLE tblEPOCHGenko (
    lMoskmID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    PRIMARY KEY (lMoskmID, lPrintSide)
);

-- Lordara 台帳・伝票番号
CREATE TABLE tblDaicho (
    lGenkoID integer NOT NULL,
    lPrintSide integer DEFAULT 0,
    sOrderNo varchar(50) DEFAULT '',
    dImportDate timestamp DEFAULT '1980-01-01',
    sDenpyoNo varchar(20) DEFAULT '',
    nDenpyoRowNo integer DEFAULT 0,
    dMeishiPrint timestamp DEFAULT '1980-01-01',
    dNohinListPrint timestamp DEFAULT '1980-01-01',
    dNohinPrint timestamp DEFAULT '1980-01-01',
    dSeikyuPrint timestamp DEFAULT '1980-01-01',
    dAtenaPrint timestamp DEFAULT '1980-01-01',
    dKenpin timestamp DEFAULT '1980-01-01',
    dNoki timestamp DEFAULT '1980-01-01',
    sOrder varchar(100) DEFAULT '',
    sOmoteColor varchar(50) DEFAULT '',
    lOmoteColor integer DEFAULT 0,
    sOmoteColorCode varchar(50) DEFAULT '',
    sUraColor varchar(50) DEFAULT '',
    lUraColor integer DEFAULT 0,
    sUraColorCode varchar(50) DEFAULT '',
    sNonyu varchar(200) DEFAULT '',
    sSeikyu varchar(200) DEFAULT '',
    lTanka integer DEFAULT 0,
    sGenkaCode varchar(50) DEFAULT '',
    sHinmeiCode varchar(50) DEFAULT '',
    sOmoteCode varchar(50) DEFAULT '',
    sUraCode varchar(50) DEFAULT '',
    PRIMARY KEY (lGenkoID)
);

CREATE TABLE tblDenpyoNo (
    lDenpyoNo integer NOT NULL,
    dMakeDate timestamp DEFAULT '1980-01-01',
    sOrderNo varchar(50) DEFAULT '',
    PRIMARY KEY (lDenpyoNo, dMakeDate)
);

-- マスター
CREATE TABLE tblPattern (
    lID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    sData varchar(100) DEFAULT '',
    sFileName varchar(255) DEFAULT '',
    lBunrui1ID integer DEFAULT 0,
    lBunrui2ID integer DEFAULT 0,
    lDaishiID integer DEFAULT 0,
    lWayOfWrite integer DEFAULT 0,
    lNumChgMode integer DEFAULT 0,
    sQR1 varchar(1000) DEFAULT '',
    sQR2 varchar(1000) DEFAULT '',
    sQR3 varchar(1000) DEFAULT '',
    sQRColumn1 varchar(1000) DEFAULT '',
    sQRColumn2 varchar(1000) DEFAULT '',
    sQRColumn3 varchar(1000) DEFAULT '',
    sQRMemo1 varchar(500) DEFAULT '',
    sQRMemo2 varchar(500) DEFAULT '',
    sQRMemo3 varchar(500) DEFAULT '',
    sQRColor1 varchar(20) DEFAULT '',
    sQRColor2 varchar(20) DEFAULT '',
    sQRColor3 varchar(20) DEFAULT '',
    sYubinColumn1 varchar(20) DEFAULT '',
    sYubinColumn2 varchar(20) DEFAULT '',
    sYubinColumn3 varchar(20) DEFAULT '',
    sYubinColumn4 varchar(20) DEFAULT '',
    sYubinColor varchar(10) DEFAULT '',
    PRIMARY KEY (lID, lPrintSide)
);

CREATE TABLE tblBunrui1 (
    lID integer NOT NULL,
    sData varchar(100) DEFAULT '',
    lFontMode integer DEFAULT 0,
    lGaijiFontID integer DEFAULT 0,
    sGaijiCode varchar(50) DEFAULT '',
    PRIMARY KEY (lID)
);

CREATE TABLE tblBunrui2 (
    lID integer NOT NULL,
    lBunrui1ID integer NOT NULL,
    sData varchar(100) DEFAULT '',
    PRIMARY KEY (lID, lBunrui1ID)
);

CREATE TABLE tblFontRule (
    lRowNo integer NOT NULL,
    lPatternID integer DEFAULT 0,
    lPrintSide integer DEFAULT 0,
    sFileName varchar(255) DEFAULT '',
    lRuleNo integer DEFAULT 0,
    sHenkei varchar(50) DEFAULT '',
    PRIMARY KEY (lRowNo)
);

CREATE TABLE tblMentsuke (
    lID integer NOT NULL,
    sMentsukeID varchar(50) DEFAULT '',
    sData varchar(100) DEFAULT '',
    lMaxCnt integer DEFAULT 0,
    lOutput integer DEFAULT 0,
    sUraMentsukeID varchar(50) DEFAULT '',
    lUraAngle integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblDaishi (
    lID integer NOT NULL,
    sName varchar(100) DEFAULT '',
    lSort integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblInyo (
    lID integer NOT NULL,
    lPrintSide integer NOT NULL DEFAULT 0,
    sData varchar(200) DEFAULT '',
    sType varchar(50) DEFAULT '',
    PRIMARY KEY (lID, lPrintSide)
);

CREATE TABLE tblSeisakuTanto (
    lID integer NOT NULL,
    sData varchar(50) DEFAULT '',
    PRIMARY KEY (lID)
);

CREATE TABLE tblSendPrice (
    sOrgaID varchar(50) NOT NULL,
    lPrice integer DEFAULT 0,
    PRIMARY KEY (sOrgaID)
);

CREATE TABLE tblPriceTable (
    lMoskmNum integer NOT NULL,
    lPriceKatamen integer DEFAULT 0,
    lPriceRyomen integer DEFAULT 0,
    PRIMARY KEY (lMoskmNum)
);

CREATE TABLE tblGaiji (
    lID integer NOT NULL,
    lGaijiType integer DEFAULT 0,
    sFontCode varchar(50) DEFAULT '',
    sConvFontCode varchar(50) DEFAULT '',
    sOyamoji varchar(10) DEFAULT '',
    sYomi varchar(100) DEFAULT '',
    lKakuNum integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblZipCode (
    sZip7 varchar(7) NOT NULL,
    sAdd1 varchar(20) DEFAULT '',
    sAdd2 varchar(100) DEFAULT '',
    sAdd3 varchar(200) DEFAULT ''
);

-- 出力オフセット (mm) と拡縮 (%)：小数2桁（frmOutput は "12.00" を "12" と表示する）
CREATE TABLE tblOffset (
    lID integer NOT NULL,
    sName varchar(100) DEFAULT '',
    dOffset_OmoteX numeric(9,2) DEFAULT 0,
    dOffset_OmoteY numeric(9,2) DEFAULT 0,
    dOffset_UraX numeric(9,2) DEFAULT 0,
    dOffset_UraY numeric(9,2) DEFAULT 0,
    dZoom_OmoteT numeric(9,2) DEFAULT 100,
    dZoom_OmoteY numeric(9,2) DEFAULT 100,
    dZoom_UraT numeric(9,2) DEFAULT 100,
    dZoom_UraY numeric(9,2) DEFAULT 100,
    PRIMARY KEY (lID)
);

CREATE TABLE tblLock (
    lID integer NOT NULL,
    lMoskmID integer DEFAULT 0,
    lLockMode integer DEFAULT 0,
    sComputer varchar(100) DEFAULT '',
    sUser varchar(100) DEFAULT '',
    PRIMARY KEY (lID)
);

-- 画面定義: 一覧列 (lType = mdControlCommon.ViewListType), 検索項目 (lSearchType = SearchType, lType = T_SEARCH.C_SEARCH_TYPE_*)
CREATE TABLE tblViewList (
    lID integer NOT NULL,
    sName varchar(100) DEFAULT '',
    lListWidth integer DEFAULT 0,
    sListTitle varchar(100) DEFAULT '',
    sDBColName varchar(100) DEFAULT '',
    lOutput integer DEFAULT 0,
    lListNumber integer DEFAULT 0,
    lType integer DEFAULT 0,
    lAlign integer DEFAULT 0,
    lHiddenCol integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblSearch (
    lID integer NOT NULL,
    lSort integer DEFAULT 0,
    sColumn varchar(100) DEFAULT '',
    lType integer DEFAULT 0,
    sDBName varchar(200) DEFAULT '',
    sComboList varchar(1000) DEFAULT '',
    sTableName varchar(100) DEFAULT '',
    lSearchType integer DEFAULT 0,
    PRIMARY KEY (lID)
);

-- CSV 出力定義 (lType = C_CSVEXPORTDEF_*, lDBColType = C_CSVExport_TYPE_*) と CSV 取込定義
CREATE TABLE tblCSVExportDef (
    lID integer NOT NULL,
    sName varchar(100) DEFAULT '',
    sDBColName varchar(100) DEFAULT '',
    sHeaderColName varchar(100) DEFAULT '',
    lDBColType integer DEFAULT 0,
    lType integer DEFAULT 0,
    lSort integer DEFAULT 0,
    lOutput integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblCSVImportColumn (
    lID integer NOT NULL,
    sName varchar(100) DEFAULT '',
    sDBColName varchar(100) DEFAULT '',
    lSort integer DEFAULT 0,
    lType integer DEFAULT 0,
    lDisableConvert integer DEFAULT 0,
    PRIMARY KEY (lID)
);

CREATE TABLE tblCSVImportDef (
    lID integer NOT NULL,
    lSubNo integer NOT NULL,
    sName varchar(100) DEFAULT '',
    lCSVCol integer DEFAULT 0,
    lDBCol integer DEFAULT 0,
    sInit varchar(200) DEFAULT '',
    lBigToSmall integer DEFAULT 0,
    lBigToSmallOrder integer DEFAULT 0,
    lHanToZen integer DEFAULT 0,
    lHanToZenOrder integer DEFAULT 0,
    lKanaToHira integer DEFAULT 0,
    lKanaToHiraOrder integer DEFAULT 0,
    lHiraToKana integer DEFAULT 0,
    lHiraToKanaOrder integer DEFAULT 0,
    lNumToKanji integer DEFAULT 0,
    lNumToKanjiOrder integer DEFAULT 0,
    PRIMARY KEY (lID, lSubNo)
);
