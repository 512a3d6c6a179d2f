''' <summary>
''' Collects search criteria for auto-verification in a dialog and exposes them through public
''' fields that the caller reads after the form closes. On load, the fields get defaults and saved
''' control values are restored from Search.xml. Clicking Search copies the control states into the
''' fields, saves them back to the XML, sets _bOK and closes the form, so _bOK stays False if the
''' form is closed any other way.
''' </summary>
Public Class frmSearch_AutoVerification
    Public _bOK As Boolean
    ''' <summary>
    ''' 2 means all, 1 means rbWayOfWriteYoko and 0 means rbWayOfWriteTate.
    ''' </summary>
    Public _iWayOfWrite As Integer
    Public _bLofExist As Boolean
    Public _sNameSei As String
    Public _sNameMei As String
    Public _sOrgaID As String
    Public _sSort As String

    Private Sub frmSearch_AutoVerification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _bOK = False
        _bLofExist = False
        _iWayOfWrite = 2
        cbSort.Items.Clear()
        cbSort.Items.Add("")
        cbSort.Items.Add("企業ID")
        GetSearchStringFromXML()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If rbLofAll.Checked Then
            _bLofExist = False
        End If
        If rbLofExist.Checked Then
            _bLofExist = True
        End If

        If rbWayOfWriteAll.Checked Then
            _iWayOfWrite = 2
        End If
        If rbWayOfWriteYoko.Checked Then
            _iWayOfWrite = 1
        End If
        If rbWayOfWriteTate.Checked Then
            _iWayOfWrite = 0
        End If

        _sNameSei = txtNameSei.Text
        _sNameMei = txtNameMei.Text
        _sOrgaID = txtOrgaID.Text

        ' For example, 企業ID with rbDesc checked gives "sOrgaID desc". A blank choice gives "", and
        ' the direction is then ignored.
        Select Case cbSort.Text
            Case "企業ID"
                _sSort = "sOrgaID"
            Case Else
                _sSort = ""
        End Select

        If rbDesc.Checked Then
            If _sSort <> "" Then
                _sSort &= " desc"
            End If
        End If

        If rbAsc.Checked Then
            If _sSort <> "" Then
                _sSort &= " asc"
            End If
        End If

        SaveSearchStringToXML()
        _bOK = True
        Me.Close()
    End Sub

    Private Sub SaveSearchStringToXML()
        Dim oDic As New Dictionary(Of String, String)
        oDic = Me.GetFormControlValue
        clsXML.WriteXML("Search.xml", "Search", "GenkoSearch_AutoVerification", oDic)
    End Sub
    Private Sub GetSearchStringFromXML()
        ' Without the file, controls keep their designer defaults.
        If IO.File.Exists("Search.xml") Then
            Dim oDic As Dictionary(Of String, String) = clsXML.ReadXML("Search.xml", "GenkoSearch_AutoVerification", "", "")
            Me.SetFormControl(oDic)
        End If
    End Sub
End Class
