' Keeps each sort-direction choice usable only for fields that can take a direction. One handler
' serves all three sort-field combo boxes, reads the chosen item's column name and type, and
' enables or disables the matching direction group. When the group is disabled, the handler forces
' its ascending option.
Partial Public Class frmSearch_Normal
    Inherits AsysExtendControl.AefBase

    Private Sub cbSort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
                        cbSort1.SelectedIndexChanged,
                        cbSort2.SelectedIndexChanged,
                        cbSort3.SelectedIndexChanged
        Dim cb As AsysExtendControl.AecComboBox
        ' Starts as True so that a blank row, or any type other than 13, re-enables the group.
        Dim blAble As Boolean = True
        Dim udtCond As mdCommon.T_SEARCH
        cb = sender

        udtCond = CType(cb.SelectedItem, mdCommon.T_SEARCH)
        If udtCond.sColName <> "" Then '빈행 제외
            If udtCond.iType = 13 Then '기타 필드타입이면
                blAble = False
            End If
        End If

        '-----------------------------------
        ' 정렬구분 GroupBox 사용가능 설정
        '-----------------------------------
        Select Case cb.Name
            ' Matching is by control name, so renaming a combo box makes its selection leave its
            ' group unchanged.
            Case "cbSort1" '#1 정렬필드
                gbSort1.Enabled = blAble
                ' Setting ascending before the group is locked leaves a fixed direction that the
                ' user can no longer change.
                If blAble = False Then
                    rbSortAscend1.Checked = True
                End If
            Case "cbSort2" '#2 정렬필드
                gbSort2.Enabled = blAble
                If blAble = False Then
                    rbSortAscend2.Checked = True
                End If
            Case "cbSort3" '#3 정렬필드
                gbSort3.Enabled = blAble
                If blAble = False Then
                    rbSortAscend3.Checked = True
                End If
        End Select
    End Sub

    Private Sub gbSearch_Enter(sender As Object, e As EventArgs) Handles gbSearch.Enter

    End Sub
End Class
