''' <summary>
''' Turns print data rows into per-box print entries, attaches each entry's PDF and print count, and
''' records which records were printed. gfLE_MakePrintInfo builds the tLEPrint list with lID set to
''' the 0-based data row position. gfLE_NumAdjust matches entries to PDFs by that lID and print
''' side, then rebuilds the PDF and count lists in entry order. gfLE_PrintUpdateAndInsert uses lID
''' again as a row index into the data to stamp print dates and write history, so all three calls
''' must see one clsDataTable in the same row order.
''' </summary>
Module mdLE

    ''' <summary>
    ''' 作成するPDFファイルの要素を人数分作成する
    ''' </summary>
    Public Function gfLE_MakePrintInfo(ByRef lstLEPrint As List(Of frmOutput.tLEPrint), _
                                       _cPrintData As clsDataTable, _
                                       iBoxPaperShikii As Integer, _
                                       iOneBoxPerSheets As Integer) As Boolean
        gfLE_MakePrintInfo = False

        Dim lSide As Long = 0
        Dim lTargetNum As Long = 0
        Dim lMaxBox As Long = 0
        Dim tLEPrint As New frmOutput.tLEPrint
        Dim lMoskmNum As Long = 0

        ' The list is cleared first, so on return it reflects only the rows of _cPrintData.
        lstLEPrint.Clear()

        Dim iCount As Integer = 0

        For Each RowVal As System.Data.DataRow In _cPrintData.GetAllRows()
            lMoskmNum = RowVal("lMoskmNum")
            lSide = RowVal("lPrintSide")

            ' Above the iBoxPaperShikii threshold, the count is split into boxes of
            ' iOneBoxPerSheets, with gf_Divide_Int's result raised by one when gf_Divide_Mod
            ' reports a remainder, and the total stays the count itself. At or below the
            ' threshold, one entry is made per unit and the total becomes the count times 100.
            If lMoskmNum > iBoxPaperShikii Then
                lMaxBox = mdCommon.gf_Divide_Int(lMoskmNum, iOneBoxPerSheets)
                If mdCommon.gf_Divide_Mod(lMoskmNum, iOneBoxPerSheets) <> 0 Then
                    lMaxBox = lMaxBox + 1
                End If

                lTargetNum = lMoskmNum
            Else
                lMaxBox = lMoskmNum
                lTargetNum = lMoskmNum * 100
            End If

            ' A count of zero would produce no entries, so each row gets at least one entry, with
            ' lNum 0 in that case.
            If lMaxBox = 0 Then
                lMaxBox = 1
            End If

            Dim lSetNumWork As Long = lTargetNum

            For i As Long = 1 To lMaxBox
                tLEPrint.lID = iCount
                tLEPrint.iPrintSide = 0
                tLEPrint.lGenkoID = RowVal("lMoskmID")
                tLEPrint.sNameSei = RowVal("sNameSei")
                tLEPrint.sNameMei = RowVal("sNameMei")
                tLEPrint.lTotalNum = lTargetNum

                tLEPrint.bPrintOut = False

                ' Each box takes a full iOneBoxPerSheets while more than that remains, and the
                ' last box takes what is left: 1200 sheets at 500 per box over three boxes give
                ' 500, 500, 200. When the total never exceeds one box, every entry gets the whole
                ' total, so a count of 3 below the threshold gives three entries of 300.
                If lSetNumWork - iOneBoxPerSheets > 0 Then
                    lSetNumWork = lSetNumWork - iOneBoxPerSheets
                    tLEPrint.lNum = iOneBoxPerSheets
                Else
                    tLEPrint.lNum = (lSetNumWork)
                End If
                Call lstLEPrint.Add(tLEPrint)
            Next

            ' The back side restarts from the full total so that its boxes mirror the front's.
            lSetNumWork = lTargetNum

            ' Only lPrintSide 1 adds back-side entries (iPrintSide 1), placed after all front
            ' entries of the same row.
            If lSide = 1 Then

                For i As Long = 1 To lMaxBox
                    tLEPrint.lID = iCount
                    tLEPrint.iPrintSide = 1
                    tLEPrint.lGenkoID = RowVal("lMoskmID")
                    tLEPrint.sNameSei = RowVal("sNameSei")
                    tLEPrint.sNameMei = RowVal("sNameMei")
                    tLEPrint.lTotalNum = lTargetNum
                    tLEPrint.bPrintOut = False

                    If lSetNumWork - iOneBoxPerSheets > 0 Then
                        lSetNumWork = lSetNumWork - iOneBoxPerSheets
                        tLEPrint.lNum = iOneBoxPerSheets
                    Else
                        tLEPrint.lNum = (lSetNumWork)
                    End If
                    Call lstLEPrint.Add(tLEPrint)
                Next

            End If
            ' iCount advances once per data row, not per entry, so all boxes and both sides of a
            ' row share one lID.
            iCount = iCount + 1

        Next
        gfLE_MakePrintInfo = True
    End Function

    ''' <summary>
    ''' 印刷情報に対応するPDFファイルを設定し、PDFリストと印刷枚数リストを作り直す
    ''' </summary>
    Public Function gfLE_NumAdjust(ByRef lstLEPrint As List(Of frmOutput.tLEPrint), _
                                   ByRef lstPDF As List(Of String), _
                                   ByRef lstPDFPrintNum As List(Of Integer), _
                                   lstPDFID As List(Of Integer), _
                                   lstPDFPrintSide As List(Of Integer)) As Boolean

        gfLE_NumAdjust = False
        clsLog.Debug("START **********", Nothing)

        Dim l As Long = 0
        Dim lSub As Long = 0
        Dim tWork As frmOutput.tLEPrint

        ' lstPDFID, lstPDFPrintSide and lstPDF are parallel lists. An entry takes the PDF at the
        ' position where both ID and side match, with the last match winning, and keeps its
        ' previous sPDF when nothing matches.
        For l = 0 To lstLEPrint.Count - 1
            For lSub = 0 To lstPDFID.Count - 1
                If lstLEPrint(l).lID = lstPDFID(lSub) _
                    And lstLEPrint(l).iPrintSide = lstPDFPrintSide(lSub) Then

                    ' The entry is copied out, changed and written back, replacing the list
                    ' element rather than editing it in place.
                    tWork = New frmOutput.tLEPrint
                    tWork = lstLEPrint(l)
                    tWork.sPDF = lstPDF(lSub)
                    lstLEPrint(l) = tWork
                End If
            Next
        Next

        ' lstPDF is cleared only after the matching loop, because that loop still reads it.
        lstPDF.Clear()
        lstPDFPrintNum.Clear()

        ' The rebuilt lists hold one item per entry in entry order, so a row split into three
        ' boxes appears three times, each with its own box count.
        For i As Integer = 0 To lstLEPrint.Count - 1
            lstPDF.Add(lstLEPrint(i).sPDF)
            lstPDFPrintNum.Add(lstLEPrint(i).lNum)
        Next

        gfLE_NumAdjust = True
        clsLog.Debug("E N D **********", Nothing)
    End Function

    ''' <summary>
    ''' 現稿・レイアウト一覧及び印刷指示　いずれの場合も印刷の完了を確認し
    ''' 印刷完了でない場合はfalseを返す。
    ''' </summary>
    Public Function gfLE_PrintUpdateAndInsert(ByRef lstPrintHistoryResist As List(Of String), _
                                              ByRef lstPrintID As List(Of String), _
                                              ByRef lstLEPrint As List(Of frmOutput.tLEPrint), _
                                              cPrintData As clsDataTable, _
                                              ByRef cMoskm As clsDataTable, _
                                              bCallFromList As Boolean, _
                                              sEditDataNo As String, _
                                              iOutSide As Integer) As Boolean
        clsLog.Debug("START **********", Nothing)
        gfLE_PrintUpdateAndInsert = False

        ' Both output lists are cleared here and then filled with the same IDs.
        lstPrintHistoryResist.Clear()
        lstPrintID.Clear()

        Dim lGenkoID As Long = 0
        Dim l As Long = 0

        For l = 0 To lstLEPrint.Count - 1
            If lstLEPrint.Item(l).bPrintOut = True Then
                ' lstPrintHistoryResist holds each lID once, so a record printed across several
                ' boxes or sides is dated and recorded one time only.
                If lstPrintHistoryResist.Contains(lstLEPrint(l).lID) = True Then
                Else
                    ' lID serves as the row index into cPrintData; a nonzero lMoskmID there gets
                    ' dLastPrintDate set to the current time in invariant yyyy/MM/dd HH:mm:ss
                    ' form.
                    lGenkoID = Val(cPrintData.GetValue("lMoskmID", lstLEPrint(l).lID))

                    If lGenkoID <> 0 Then
                        cMoskm.DBUpdate("dLastPrintDate=" & Add_SingleQuotes(Now.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)), "lMoskmID=" & lGenkoID.ToString(), True)
                    Else
                        ' With no ID in the row, the record named by sEditDataNo is dated instead,
                        ' but only when not called from the list and when sEditDataNo is neither
                        ' empty nor "0".
                        If bCallFromList = False And sEditDataNo <> "" And sEditDataNo <> "0" Then
                            '現稿一覧から実行されていない場合は、単票編集でなければ更新
                            '更新は選択原稿以外にも必要
                            cMoskm.DBUpdate("dLastPrintDate=" & Add_SingleQuotes(Now.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)), "lMoskmID=" & CLng(Val(sEditDataNo)).ToString(), True)
                        End If
                    End If

                    lstPrintHistoryResist.Add(lstLEPrint(l).lID)
                    lstPrintID.Add(lstLEPrint(l).lID)
                End If
            End If
        Next

        If lstPrintID.Count > 0 Then
            ' A failed history insert is only logged, and the function still returns True once the
            ' loop completes.
            If Not mdCommon.INSERT_RIREKI(cPrintData, lstPrintID, iOutSide) Then
                clsLog.info("印刷履歴登録　失敗")
            Else
                clsLog.info("印刷履歴登録　成功")
            End If
        End If

        gfLE_PrintUpdateAndInsert = True
        clsLog.Debug("E N D **********", Nothing)

    End Function

End Module
