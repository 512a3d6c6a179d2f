' Handles the list screen's preview, edit, print and checked-total actions for a grid whose rows
' carry a record ID. Preview and edit resolve an ID from the grid; edit also locks the record
' before opening a modal editor. Print gathers the checked rows into a clsDataTable and hands it
' to the output dialog. The totals routine scans the check column and the order-count column. Edit
' and print return True only when the dialog they opened reports a save or a print, so callers can
' decide whether to refresh.
Imports AsysExtendControl

Module mdGenkoList
    ''' <summary>
    ''' 現稿一覧・レイアウト一覧の印刷プレビューボタン押下処理
    ''' </summary>
    Public Sub GenkoList_PreviewProc(ByRef fDummy As frmDummy, _
                                     ByRef dgvList As AecDataGridView, _
                                     ByRef fOwner As AefBase, _
                                     Optional iIndex As Integer = -1)
        ' lstID holds every row's value from AllRowsGetColumn(-1), and iIndex is later used as a
        ' position in it, so a grid row index must line up with the same list position.
        Dim lstID As New List(Of String)

        lstID = dgvList.AllRowsGetColumn(-1)

        If lstID.Count > 0 Then
            ' With no index supplied, the first entry of SelectedRows is used; with no selection
            ' the preview is abandoned silently.
            If iIndex = -1 Then
                For Each dgvRow As DataGridViewRow In dgvList.SelectedRows
                    iIndex = dgvRow.Index
                    Exit For
                Next
                If iIndex = -1 Then
                    Exit Sub
                End If
            End If

            '原稿パスチェック
            If gf_Pattern_FileGet_FromMoskmID(GetIDValue(lstID(iIndex)), -1) = "" Then
                ' An empty pattern file path for the record's ID stops the preview without any
                ' message.
                Exit Sub
            End If

            Dim f As frmPreviewBase
            ' bPDFMode is True exactly when the grid holds more than one ID.
            Dim bPDFMode As Boolean = IIf(lstID.Count = 1, False, True)

            ' PreviewPDFToJPG set to "1" takes precedence over PreviewWebView2; frmPreviewAcrobat
            ' is used only when neither is "1".
            If gf_Config_Get(ConfigKeys.PreviewPDFToJPG) = "1" Then
                f = New frmPreviewJPG(fDummy, bPDFMode, False)
            Else
                'Ver5.0.4 統合版用
                If gf_Config_Get(ConfigKeys.PreviewWebView2) = "1" Then
                    f = New frmPreviewWebView2(fDummy, bPDFMode, False)
                Else
                    f = New frmPreviewAcrobat(fDummy, bPDFMode, False)
                End If
            End If

            'Ver5.0
            f._lstID = lstID
            ' The preview receives the whole ID list plus the starting index rather than a single
            ' ID.
            f._iIndex = iIndex

            f.Owner = fOwner
            f.Show()
            ' Toggling TopMost on and then off brings the modeless preview to the front without
            ' leaving it pinned above other windows.
            f.TopMost = True
            f.TopMost = False

        End If
    End Sub

    ''' <summary>
    ''' 現稿一覧・レイアウト一覧の更新ボタン押下処理
    ''' </summary>
    Public Function GenkoList_UpdateProc(ByRef fDummy As frmDummy, _
                                         ByRef dgvList As AecDataGridView) As Boolean
        ' Every exit through UpdateEndProc leaves this False, so only a save or a print in the
        ' editor turns it True.
        GenkoList_UpdateProc = False

        ' Only the first checked row is edited, even when several rows are checked.
        Dim lst As List(Of String) = dgvList.CheckedFirstRowGetColumn(-1)

        If lst.Count > 0 Then
            Dim lID As String = GetIDValue(lst(0))

            If (lID = "") Then
                ShowMessage("E", My.Resources.Msg_E_List_DataSelectFail, "")
            Else
                '更新処理の場合、ロック・解除を行う
                Select Case gf_Lock_Check(lID)
                    ' Lock result 0 means the record is in use elsewhere: the user may confirm a
                    ' forced release, and declining or a failed release ends without opening the
                    ' editor. Result 1 refuses editing outright, and any other result takes the
                    ' lock with gf_Lock_Insert(lID, 0).
                    Case 0
                        '他で使用中
                        If ShowMessage("C", My.Resources.Msg_C_Lock_Release, "") = DialogResult.OK Then
                            '使用中のAが存在した場合、ロック解除を行う
                            If gf_Lock_Release(lID) = False Then
                                GoTo UpdateEndProc
                            End If
                        Else
                            '処理を抜ける
                            GoTo UpdateEndProc
                        End If

                    Case 1
                        ShowMessage("E", My.Resources.Msg_E_Lock_EditFail, "")
                        GoTo UpdateEndProc

                    Case Else
                        gf_Lock_Insert(lID, 0)
                End Select

                '更新画面表示
                Using fInput As New frmGenkoInput(fDummy, lID)
                    ' The editor is modal and disposed by Using, and the START and E N D log lines
                    ' bracket the dialog's lifetime.
                    clsLog.info("編集画面表示（編集）　申込ID：" & lID & " START")
                    fInput.ShowDialog()
                    If fInput.Save = True Then
                        GenkoList_UpdateProc = True
                    End If
                    If fInput.Print = True Then
                        GenkoList_UpdateProc = True
                    End If
                    clsLog.info("編集画面表示（編集）　申込ID：" & lID & " E N D")
                End Using

            End If
        End If

UpdateEndProc:
    End Function

    ''' <summary>
    ''' 現稿一覧・レイアウト一覧の印刷ボタン押下処理
    ''' </summary>
    Public Function GenkoList_PrintProc(ByRef fDummy As frmDummy, _
                                        ByRef dgvList As AecDataGridView, _
                                        sWhere As String, _
                                        sSort As String, _
                                        Optional bImproved As Boolean = True) As Boolean

        Dim lstID As New List(Of String)

        ' ListMaxGenkoList, when non-empty, overrides GenkoListMax as the row limit passed to the
        ' improved extraction.
        Dim lMaxCnt As Long = gf_Config_Get(ConfigKeys.GenkoListMax)

        If gf_Config_Get(ConfigKeys.ListMaxGenkoList) <> "" Then
            lMaxCnt = gf_Config_Get(ConfigKeys.ListMaxGenkoList)
        End If

        lstID = dgvList.CheckedRowsGetColumn(-1)

        GenkoList_PrintProc = False

        Dim tmpCheckTable As New clsDataTable("MSD", Nothing)

        ' AutoVerificationMode "1" forces the plain extraction even when bImproved is True; only
        ' the improved extraction reports failure, which shows an error and returns False.
        If gf_Config_Get(ConfigKeys.AutoVerificationMode) = "1" Then
            gs_Table_DataExtractCheckData(lstID, tmpCheckTable, sSort)
        Else
            If bImproved = True Then
                If gf_Table_DataExtractCheckData_Improved(lstID, tmpCheckTable, lMaxCnt, sWhere, sSort) = False Then
                    ShowMessage("E", My.Resources.Msg_E_GetCheckedDataFail, "")
                    GoTo GenkoListPrintProcEnd
                End If

            Else
                gs_Table_DataExtractCheckData(lstID, tmpCheckTable, sSort)
            End If

        End If

        ' With bLE_Option on, extracting more rows than iLE_SamePrint is refused: a limit of 10
        ' with 11 rows shows the message with %SamePrint% replaced by 10 and returns False.
        If bLE_Option = True Then
            If tmpCheckTable.TableValue.Rows.Count > iLE_SamePrint Then
                Dim msg As String = My.Resources.Msg_E_LE_SamePrintOver.Replace("%SamePrint%", iLE_SamePrint)
                ShowMessage("E", msg, "")
                GoTo GenkoListPrintProcEnd
            End If
        End If

        Using fOutput As New frmOutput(fDummy, tmpCheckTable, sSort, True, "")
            clsLog.info("出力画面表示　START")
            fOutput.ShowDialog()

            If fOutput.Print = True Then
                GenkoList_PrintProc = True
            End If
            clsLog.info("出力画面表示　E N D")
        End Using

GenkoListPrintProcEnd:
    End Function

    ''' <summary>
    ''' チェック行数・注文数を計算し表示する
    ''' </summary>
    ''' <param name="dgvList">チェック行数・注文数を取得するグリッド</param>
    ''' <param name="lblSelectRowSum">チェック行数を表示するラベル</param>
    ''' <param name="lblOrderSum">注文数を表示するラベル</param>
    Public Sub GenkoList_CalcCheckRowAndOrderNumSum(ByRef dgvList As AecDataGridView, _
                                                    ByRef lblSelectRowSum As AecLabel, _
                                                    ByRef lblOrderSum As AecLabel)
        Dim lSelectRowSum As Long = 0
        Dim lOrderSum As Long = 0
        ' Column 0 holds the check box and the order count sits second from the end, so with 12
        ' columns the count is read from index 10.
        Dim iOrderNumColNo As Integer = dgvList.ColumnCount - 2 '端数「差し込み印刷用」の1つ前「注文数」へのカラムパス

        For i As Integer = 0 To dgvList.RowCount - 1
            If dgvList(0, i).Value = True Then
                lSelectRowSum += 1

                ' Passing Nothing for lblOrderSum skips both summing the order column and updating
                ' its label, leaving only the row count shown.
                If Not lblOrderSum Is Nothing Then
                    lOrderSum += CInt(dgvList(iOrderNumColNo, i).Value)
                End If
            End If
        Next

        lblSelectRowSum.Text = "選択行数：" & lSelectRowSum
        If Not lblOrderSum Is Nothing Then
            lblOrderSum.Text = "注文数：" & lOrderSum
        End If
    End Sub
End Module
