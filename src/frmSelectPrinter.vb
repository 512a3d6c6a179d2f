''' <summary>
''' A dialog that lists printers in a combo box and, once closed, exposes the chosen name through
''' GetSelectPrinter. On load it fills the list, drops printers that fail the driver check when the
''' LimitPrinterFunction setting is "1", and preselects the system default. OK keeps the choice. The
''' property button saves a printer's settings before opening its preferences. Cancel clears the
''' choice and restores saved settings for every listed printer.
''' </summary>
Public Class frmSelectPrinter
    Private _sSelectPrinter As String

    ' プリンタ一覧
    Private lstPrint As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Stays Nothing if the form is closed without OK or Cancel. In VB, Nothing = "" is True.
    ''' </summary>
    Public ReadOnly Property GetSelectPrinter As String
        Get
            Return _sSelectPrinter
        End Get
    End Property

    Private Sub frmSelectPrinter_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim cPrintDocument As New System.Drawing.Printing.PrintDocument
        Dim iDefaultPrinterIndex As Integer = -1
        ' A new PrintDocument starts on the system default printer, so this name is used to find
        ' the item to preselect.
        Dim sDefaultPrinter As String = cPrintDocument.PrinterSettings.PrinterName

        Try
            lstPrint = mdPrint.GetAllPrinter()

            If mdCommon.gf_Config_Get(ConfigKeys.LimitPrinterFunction) = "1" Then
                ' Failing printers are collected first and removed afterwards, because removing
                ' inside the indexed loop would shift entries and skip some.
                Dim lstNotReportPrinters = New List(Of String)
                For iRow As Integer = 0 To lstPrint.Count - 1
                    If mdPrint.gf_PrinterDriverCheck(lstPrint(iRow)) = False Then
                        lstNotReportPrinters.Add(lstPrint(iRow))
                    End If
                Next

                For iRow As Integer = 0 To lstNotReportPrinters.Count - 1
                    lstPrint.Remove(lstNotReportPrinters(iRow))
                Next
            End If

            cbPrinter.Items.Clear()
            For iRow As Integer = 0 To lstPrint.Count - 1
                cbPrinter.Items.Add(lstPrint(iRow))
                If lstPrint(iRow) = sDefaultPrinter Then
                    iDefaultPrinterIndex = iRow
                End If
            Next
            ' The index stays -1 when the default printer was filtered out or missing, so nothing
            ' is preselected.
            If iDefaultPrinterIndex <> -1 Then
                cbPrinter.SelectedIndex = iDefaultPrinterIndex
            End If
        Catch ex As Exception
            clsLog.Debug(ex.Message, Nothing)
            mdMessage.ShowMessage("E", "プリンタ一覧の取得に失敗しました。プリンタの通信を確認して下さい。改善されない場合はPCを再起動して下さい。", "")
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _sSelectPrinter = cbPrinter.Text
        ' Keeps the dialog open until a printer is chosen.
        If _sSelectPrinter = "" Then
            mdMessage.ShowMessage("E", My.Resources.Resources.Msg_E_Print_PrinterNotSelected, "")
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _sSelectPrinter = ""

        For Each Printer As String In lstPrint
            mdPrint.PrinterProperty("rundll32.exe printui.dll, PrintUIEntry /Sr /n \""%Printer%\"" /a \""%FileName%\""", Printer)
        Next
        Me.Close()
    End Sub

    Private Sub btnProperty_Click(sender As Object, e As EventArgs) Handles btnProperty.Click
        Dim SelectPrinter As String = cbPrinter.Text
        If SelectPrinter <> "" Then
            ' printui /Ss stores the current settings to a file first, so Cancel's /Sr can put
            ' them back after /e opens the preferences dialog.
            mdPrint.PrinterProperty("rundll32.exe printui.dll, PrintUIEntry /Ss /n \""%Printer%\"" /a \""%FileName%\""", SelectPrinter)
            mdPrint.PrinterProperty("rundll32.exe printui.dll, PrintUIEntry /e /n \""%Printer%\""", SelectPrinter)
        End If
    End Sub
End Class
