' Lets the user pick either one file or a folder of .bwd files, checks the pick, and hands the
' resulting list of paths to gf_Import_WebDataImport together with an optional cbSeisakuTanto
' value. On load the combo list is filled and the previous screen values are restored from
' WebImport.xml, and after each import attempt the current values are written back to that file.
' The file and folder boxes are kept exclusive: choosing one clears the other, and the import uses
' the file when both hold text. A successful import sets the Import flag and closes the form, so
' the caller can read Import once the form has closed.
Imports AsysExtendControl

Public Class frmWEBImport
    Inherits AefBase

    ''' <summary>
    ''' Becomes True only after gf_Import_WebDataImport reports success; the constructor starts it
    ''' at False.
    ''' </summary>
    Private _bImport As Boolean

    ''' <summary>
    ''' Read by the caller after the form closes to learn whether an import succeeded; closing
    ''' through btnClose leaves it False.
    ''' </summary>
    Public Property Import As Boolean
        Get
            Return _bImport
        End Get
        Set(value As Boolean)
            _bImport = value
        End Set
    End Property

    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        _bImport = False
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Private Sub frmWEBImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clsLog.info("WEB取り込み画面　Load")
        Call Form_Init()
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : Form_Init()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.09.27
    ' * Change     : 
    ' * Note       :  
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form_Init()

        ' The combo list is filled before GetSearchStringFromXML runs, so restoring saved values
        ' happens with the list already in place.
        Call ComboBox_Set(cbSeisakuTanto, "tblSeisakuTanto", "", Nothing, True)

        '前回の検索条件を取得
        Call GetSearchStringFromXML()

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : GetSearchStringFromXML()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.09.27
    ' * Change     : 
    ' * Note       :  
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub GetSearchStringFromXML()
        ' With no saved file the controls keep their designer defaults; the relative name resolves
        ' against the current directory, the same place SaveDisplayValueToXML writes to.
        If IO.File.Exists("WebImport.xml") Then
            Dim dicCondition As Dictionary(Of String, String)
            dicCondition = clsXML.ReadXML("WebImport.xml", "ImportSetting", "", "")

            MyBase.SetFormControl(dicCondition, Nothing)

        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : btnClose_Click()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.08.17
    ' * Change     : 
    ' * Note       :  
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : btnFile_Click()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.09.27
    ' * Change     : 
    ' * Note       : 「ファイル」参照ボタンクリック
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferenceFile.Click
        ' The BCPInstallPath folder is passed to GetInitFolderFromConfig with the BwdCsvZip key
        ' before strSetPath is used as the dialog's start folder.
        Dim strSetPath As String = gf_FileFolder_Get("BCPInstallPath", False)
        Call GetInitFolderFromConfig(strSetPath, "BwdCsvZip")

        Call gf_Dialog_FileSelect(txtFile, 5, strSetPath)

        ' Clearing the folder box keeps file and folder exclusive, so btnImport_Click uses only
        ' the file; this happens even when the dialog is cancelled.
        txtFolder.Text = ""

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : btnFolder_Click()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.09.27
    ' * Change     : 
    ' * Note       : 「フォルダ」参照ボタンクリック
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferenceFolder.Click
        Dim strSetFolder As String = txtFolder.Text
        If strSetFolder <> "" Then
            ' A remembered folder that no longer exists is replaced by an empty start folder, so
            ' the dialog is not opened on a missing path.
            If Not IO.Directory.Exists(strSetFolder) Then
                strSetFolder = ""
            End If
        End If

        Dim strSelectedFolder As String = gf_Dialog_FolderSelect(strSetFolder, False, False)
        ' An empty result is treated as a cancel, and both boxes keep their current text.
        If strSelectedFolder = "" Then
            Exit Sub
        End If
        txtFolder.Text = strSelectedFolder

        txtFile.Text = ""

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : btnImport_Click()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.09.27
    ' * Change     : 2021.12.02 RSV2対応 画面表示項目をXMLに保存
    ' * Note       : 「インポート」ボタンクリック
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim listImportFileFullPath As New List(Of String)
        Dim sSelectFolder As String
        Dim dicOption As New Dictionary(Of String, String)

        ' The file box takes priority over the folder box. sSelectFolder holds the folder shown in
        ' the failure message: the file's directory here, or the chosen folder below.
        If txtFile.Text <> "" Then
            If Not IO.File.Exists(txtFile.Text) Then
                clsLog.info("指定されたファイルが見つからない")
                Call ShowMessage("E", My.Resources.Resources.Msg_E_Import_Fail_FileNotExist, "")
                Exit Sub
            End If
            clsLog.info("ファイル取り込み　ファイル：" & txtFile.Text)
            listImportFileFullPath.Add(txtFile.Text)
            sSelectFolder = IO.Path.GetDirectoryName(txtFile.Text)
        ElseIf txtFolder.Text <> "" Then
            If Not IO.Directory.Exists(txtFolder.Text) Then
                clsLog.info("指定されたフォルダが見つからない")
                Call ShowMessage("E", "指定されたフォルダが見つかりません。", "")
                Exit Sub
            End If
            clsLog.info("フォルダ取り込み　フォルダ：" & txtFolder.Text)
            ' Collects the files with the .bwd extension in the folder. An empty list stops the
            ' import with the same not-found message used for a missing file.
            listImportFileFullPath = gf_File_GetFolderAllFile(txtFolder.Text, ".bwd", True, False, False, Nothing)

            If listImportFileFullPath.Count = 0 Then
                clsLog.info("指定されたフォルダにインポートファイルが見つからない")
                Call ShowMessage("E", My.Resources.Resources.Msg_E_Import_Fail_FileNotExist, "")
                Exit Sub
            End If
            sSelectFolder = txtFolder.Text
        Else
            Call ShowMessage("E", My.Resources.Resources.Msg_E_FileOrFolderSelect_Fail, "")
            Exit Sub
        End If

        ' The owner is cast only when its Name is frmGenkoList, and the import is refused while
        ' that form reports that it is receiving mail.
        If (Not Me.Owner Is Nothing AndAlso Me.Owner.Name = "frmGenkoList") Then
            Dim formMotoTetyo As frmGenkoList = Me.Owner
            If formMotoTetyo.NowMailRecieving() Then
                Call ShowMessage("E", My.Resources.Resources.Msg_E_MailRecieving_Fail, "")
                Exit Sub
            End If
        End If


        ' The option key is added only when the combo has text, so an empty selection passes an
        ' empty dictionary.
        If cbSeisakuTanto.Text <> "" Then
            dicOption.Add("sSeisakuTanto", cbSeisakuTanto.Text)
        End If

        clsLog.info("WEBインポート開始")
        ' The wait cursor covers the synchronous import call and is reset as soon as the call
        ' returns, whatever the outcome.
        Me.Cursor = Cursors.WaitCursor
        Dim bImported As Boolean = False

        bImported = gf_Import_WebDataImport(listImportFileFullPath, False, dicOption, "")
        Me.Cursor = Cursors.Default

        If bImported Then
            clsLog.info("WEBインポート成功")
            _bImport = True

            Call ShowMessage("I", My.Resources.Resources.Msg_I_Import_Success, "")

            Me.Close()
        Else
            clsLog.info("WEBインポート失敗")
            Call ShowMessage("E", My.Resources.Resources.Msg_E_Import_Fail_WebDetail, sSelectFolder)
        End If
        ' Runs after both success and failure, so the entered file, folder and combo values are
        ' remembered for the next opening.
        Call SaveDisplayValueToXML()

        clsLog.info("WEBインポート終了")

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    ' * Function   : SaveDisplayValueToXML()
    ' * Argument   : 
    ' * Return     : 
    ' * Create     : 2021.11.26
    ' * Change     : 
    ' * Note       : 
    '------------------------------------------------------------------------------------------------------------------------------------------------------

    Private Sub SaveDisplayValueToXML()
        Dim dicSetting As New Dictionary(Of String, String)
        ' Takes the current control values from the base form; WriteXML stores them under the
        ' WEBImport and ImportSetting names in the same WebImport.xml that is read at load.
        dicSetting = MyBase.GetFormControlValue
        clsXML.WriteXML("WebImport.xml", "WEBImport", "ImportSetting", dicSetting)
    End Sub

End Class
