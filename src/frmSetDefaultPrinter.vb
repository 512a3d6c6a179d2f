''' <summary>
''' Lets the user choose default printers in two combo boxes, both filled with the names returned by
''' mdPrint.GetAllPrinter, then restores earlier selections from DefaultPrinter.xml. OK saves every
''' form control value to that file and Clear deletes it; each then shows a message and closes the
''' form. The second choice is hidden unless the PBS config value is "1".
''' </summary>
Public Class frmSetDefaultPrinter

    Private Sub frmSetDefaultPrinter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '印刷設定
        '全てのプリンタを取得
        Dim ListPrinter As List(Of String) = New List(Of String)
        ListPrinter = mdPrint.GetAllPrinter()
        'プリンタ名
        cbPrinterNameCard.Items.Clear()
        cbPrinterEnvelop.Items.Clear()
        For i As Integer = 0 To ListPrinter.Count - 1
            cbPrinterNameCard.Items.Add(ListPrinter(i))
            cbPrinterEnvelop.Items.Add(ListPrinter(i))
        Next
        ' Any value other than "1" hides the envelope label and combo box, though the combo box is
        ' still filled.
        If gf_Config_Get(ConfigKeys.PBS) <> "1" Then
            lblPrinterEnvelop.Visible = False
            cbPrinterEnvelop.Visible = False
        End If

        Call GetDisplayValueFromXML()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Call SaveDisplayValueToXML()
        '保存しました。
        Call ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Me.Close()
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' The file name is relative, so it resolves against the current working directory.
        If System.IO.File.Exists("DefaultPrinter.xml") = True Then
            Call gf_File_Delete("DefaultPrinter.xml")
        End If
        ' The success message appears even when no file existed.
        Call ShowMessage("I", My.Resources.Msg_I_Clear_Success, "")
        Me.Close()
    End Sub

    'ディスプレイ項目をXMLファイルから取得
    Private Sub GetDisplayValueFromXML()

        If System.IO.File.Exists("DefaultPrinter.xml") = True Then
            Dim FileName As String = "DefaultPrinter.xml"
            Dim ParentNode As String = "Setting"
            Dim ChildrenNode As String = ""
            Dim ErrMsg As String = ""
            Dim dicGamen As Dictionary(Of String, String) = clsXML.ReadXML(FileName, ParentNode, ChildrenNode, ErrMsg)
            ' An empty result leaves the form's default selections unchanged.
            If dicGamen.Count = 0 Then
                Exit Sub
            End If
            Dim lstExclude As List(Of String) = Nothing
            MyBase.SetFormControl(dicGamen, lstExclude)
        End If
    End Sub

    'ディスプレイ項目をXMLファイルに保存
    Private Sub SaveDisplayValueToXML()

        Dim dicGamen As Dictionary(Of String, String) = New Dictionary(Of String, String)
        dicGamen = MyBase.GetFormControlValue()
        Call clsXML.WriteXML("DefaultPrinter.xml", "DefaultPrinter", "Setting", dicGamen)
    End Sub


End Class
