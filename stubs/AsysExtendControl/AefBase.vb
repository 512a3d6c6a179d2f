' Stand-in for the AsysExtendControl control library: AefBase, the base form of the input and list forms.
' It binds the Aec controls to DB columns by their DBColumn: fills them from a Dictionary or DataRow,
' reads them back as DBColumn -> value (a Date box and a Time box of one column give one value), resets them to InitValue, and checks required input and
' input class, naming each control by its ColumnName.
Namespace AsysExtendControl

    Public Class AefBase
        Inherits Form

        ''' <summary>Dictionary（DBColumn → 値）の値を各コントロールに設定する。lstExclude の列は設定しない</summary>
        Public Sub SetFormControl(dic As Dictionary(Of String, String), Optional lstExclude As List(Of String) = Nothing)
            If dic Is Nothing Then Exit Sub
            For Each ctl As Control In lf_GetAecControls(Me)
                Dim sColumn As String = lf_DBColumn(ctl)
                If sColumn = "" OrElse Not dic.ContainsKey(sColumn) Then Continue For
                If lstExclude IsNot Nothing AndAlso lstExclude.Contains(sColumn) Then Continue For
                ls_SetValue(ctl, dic(sColumn))
            Next
        End Sub

        ''' <summary>DataRow の値を各コントロールに設定する。lstKeyColumns の列（キー）は変更不可にする</summary>
        Public Sub SetFormControl(row As DataRow, Optional lstKeyColumns As List(Of String) = Nothing)
            If row Is Nothing Then Exit Sub
            For Each ctl As Control In lf_GetAecControls(Me)
                Dim sColumn As String = lf_DBColumn(ctl)
                If sColumn = "" OrElse Not row.Table.Columns.Contains(sColumn) Then Continue For
                Dim oValue As Object = row(sColumn)
                If TypeOf ctl Is AecTextBox Then
                    CType(ctl, AecTextBox).Text = CType(ctl, AecTextBox).gf_FormatValue(oValue)
                Else
                    ls_SetValue(ctl, If(IsDBNull(oValue) OrElse oValue Is Nothing, "", oValue.ToString))
                End If
                If lstKeyColumns IsNot Nothing AndAlso lstKeyColumns.Contains(sColumn) Then
                    If TypeOf ctl Is AecTextBox Then
                        CType(ctl, AecTextBox).ReadOnly = True
                    Else
                        ctl.Enabled = False
                    End If
                End If
            Next
        End Sub

        ''' <summary>各コントロールの値を DBColumn → 値 で返す（ラジオボタンは選択されたものの DBValue）</summary>
        Public Function GetFormControlValue() As Dictionary(Of String, String)
            Dim dicValue As New Dictionary(Of String, String)
            For Each ctl As Control In lf_GetAecControls(Me)
                Dim sColumn As String = lf_DBColumn(ctl)
                If sColumn = "" Then Continue For
                If TypeOf ctl Is AecTextBox Then
                    ' 日付（Date）と時刻（Time）の2つのボックスが同じ列なら、日付部と時刻部で1つの値にする
                    Dim sText As String = ctl.Text
                    Dim iType As AecTextBox.emDateTimeType = CType(ctl, AecTextBox).DateTimeType
                    If dicValue.ContainsKey(sColumn) AndAlso iType = AecTextBox.emDateTimeType.Time Then sText = (dicValue(sColumn) & " " & sText).Trim
                    If dicValue.ContainsKey(sColumn) AndAlso iType = AecTextBox.emDateTimeType.Date Then sText = (sText & " " & dicValue(sColumn)).Trim
                    dicValue(sColumn) = sText
                ElseIf TypeOf ctl Is AecComboBox Then
                    dicValue(sColumn) = CType(ctl, AecComboBox).gf_GetValue()
                ElseIf TypeOf ctl Is AecCheckBox Then
                    dicValue(sColumn) = CType(ctl, AecCheckBox).gf_GetValue()
                ElseIf TypeOf ctl Is AecRadioButton Then
                    If CType(ctl, AecRadioButton).Checked Then dicValue(sColumn) = CType(ctl, AecRadioButton).DBValue
                ElseIf TypeOf ctl Is AecNumericUpDown Then
                    dicValue(sColumn) = CType(ctl, AecNumericUpDown).Value.ToString
                End If
            Next
            Return dicValue
        End Function

        ''' <summary>各コントロールを InitValue に戻す（NotInitialize のものは除く）</summary>
        Public Sub SetFormControlInitValue()
            For Each ctl As Control In lf_GetAecControls(Me)
                If TypeOf ctl Is AecTextBox Then
                    Dim txt As AecTextBox = CType(ctl, AecTextBox)
                    If Not txt.NotInitialize Then txt.Text = If(txt.InitValue, "")
                ElseIf TypeOf ctl Is AecComboBox Then
                    Dim cb As AecComboBox = CType(ctl, AecComboBox)
                    If cb.NotInitialize Then Continue For
                    If String.IsNullOrEmpty(cb.InitValue) Then
                        If cb.Items.Count > 0 Then
                            cb.SelectedIndex = 0
                        Else
                            cb.Text = ""
                        End If
                    Else
                        cb.gs_SetValue(cb.InitValue)
                    End If
                ElseIf TypeOf ctl Is AecCheckBox Then
                    CType(ctl, AecCheckBox).Checked = CType(ctl, AecCheckBox).InitValue
                ElseIf TypeOf ctl Is AecRadioButton Then
                    Dim rb As AecRadioButton = CType(ctl, AecRadioButton)
                    If Not rb.NotInitialize Then rb.Checked = rb.InitValue
                End If
            Next
        End Sub

        ''' <summary>全コントロールの必須入力・入力文字種をチェックする。誤りがあれば True と、ColumnName ごとのメッセージ</summary>
        Public Function ExistInputErrorAllControl(ByRef sMsg As String) As Boolean
            Dim lstError As New List(Of String)
            For Each ctl As Control In lf_GetAecControls(Me)
                If TypeOf ctl Is AecTextBox Then
                    Dim txt As AecTextBox = CType(ctl, AecTextBox)
                    If txt.Required_Input = AecTextBox.emRequiredInput.Required AndAlso txt.Text.Trim = "" Then
                        lstError.Add(txt.ColumnName & "を入力して下さい。")
                    Else
                        Dim sError As String = txt.gf_CheckStringType()
                        If sError <> "" Then lstError.Add(txt.ColumnName & sError)
                    End If
                ElseIf TypeOf ctl Is AecComboBox Then
                    Dim cb As AecComboBox = CType(ctl, AecComboBox)
                    If cb.Required_Input = AecComboBox.emRequiredInput.Required AndAlso cb.Text.Trim = "" Then
                        lstError.Add(cb.ColumnName & "を選択して下さい。")
                    End If
                End If
            Next
            sMsg = String.Join(vbCrLf, lstError)
            Return lstError.Count > 0
        End Function

        '---- 以下、内部処理 ----

        Private Shared Function lf_GetAecControls(parent As Control) As List(Of Control)
            Dim lstControl As New List(Of Control)
            For Each ctl As Control In parent.Controls
                lstControl.Add(ctl)
                lstControl.AddRange(lf_GetAecControls(ctl))
            Next
            Return lstControl
        End Function

        Private Shared Function lf_DBColumn(ctl As Control) As String
            Dim sColumn As String = Nothing
            If TypeOf ctl Is AecTextBox Then
                sColumn = CType(ctl, AecTextBox).DBColumn
            ElseIf TypeOf ctl Is AecComboBox Then
                sColumn = CType(ctl, AecComboBox).DBColumn
            ElseIf TypeOf ctl Is AecCheckBox Then
                sColumn = CType(ctl, AecCheckBox).DBColumn
            ElseIf TypeOf ctl Is AecRadioButton Then
                sColumn = CType(ctl, AecRadioButton).DBColumn
            ElseIf TypeOf ctl Is AecNumericUpDown Then
                sColumn = CType(ctl, AecNumericUpDown).DBColumn
            End If
            Return If(sColumn, "")
        End Function

        Private Shared Sub ls_SetValue(ctl As Control, sValue As String)
            If sValue Is Nothing Then sValue = ""
            If TypeOf ctl Is AecTextBox Then
                Dim txt As AecTextBox = CType(ctl, AecTextBox)
                ' 日付の値は DateTimeType の部分（日付のボックスは日付、時刻のボックスは時刻）
                If txt.DateTimeType <> AecTextBox.emDateTimeType.None AndAlso IsDate(sValue) Then
                    txt.Text = txt.gf_FormatValue(CDate(sValue))
                Else
                    txt.Text = sValue
                End If
            ElseIf TypeOf ctl Is AecComboBox Then
                CType(ctl, AecComboBox).gs_SetValue(sValue)
            ElseIf TypeOf ctl Is AecCheckBox Then
                CType(ctl, AecCheckBox).gs_SetValue(sValue)
            ElseIf TypeOf ctl Is AecRadioButton Then
                CType(ctl, AecRadioButton).Checked = (sValue = CType(ctl, AecRadioButton).DBValue)
            ElseIf TypeOf ctl Is AecNumericUpDown Then
                CType(ctl, AecNumericUpDown).gs_SetValue(sValue)
            End If
        End Sub

    End Class

End Namespace
