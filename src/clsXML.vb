' Reads and writes flat key/value settings stored in XML files, where each element under the root
' is a section and each of its child elements is one item. LoadConfig reads the application's
' config file through ReadXML into a shared dictionary and decrypts some entries in place. The
' read-only indexed property and LoadConfigSection only read that dictionary, so LoadConfig must
' run first. WriteXML replaces a whole section and EditXML changes or adds single items in an
' existing file. LoadPreset reads numbered preset entries from a section chosen by type.
Imports System.IO
Imports System.Text
Imports System.Xml

Public Class clsXML

    ''' <summary>
    ''' Stays Nothing until LoadConfig runs; after a successful LoadConfig it holds "Section.Item"
    ''' keys with the decrypted values.
    ''' </summary>
    Shared _dcConfigXML As Dictionary(Of String, String)
    ''' <summary>
    ''' Gives "" both before loading and for an absent key, so callers cannot tell a missing item
    ''' from an empty one.
    ''' </summary>
    Public Shared ReadOnly Property _dcXMLValue(ByVal key As String) As String
        Get
            Dim sReturn As String = ""
            If _dcConfigXML IsNot Nothing Then
                If _dcConfigXML.Keys.Contains(key) Then
                    sReturn = _dcConfigXML(key)
                End If
            End If
            Return sReturn
        End Get
    End Property

    ''' <summary>
    ''' Returns False when the file yields no entries, or when the cipher key or DSN decrypts to "";
    ''' in that last case the dictionary keeps the values as read.
    ''' </summary>
    Public Shared Function LoadConfig() As Boolean
        Dim bReturn As Boolean = False
        Dim sReadXmlpath As String = AppDomain.CurrentDomain.BaseDirectory + "config\BCPConfig.xml"
        Dim sErrorKey As String = ""

        ' Empty node and parent key make ReadXML build "Section.Item" keys; a missing file also
        ' returns an empty dictionary but leaves sErrorKey as "".
        _dcConfigXML = ReadXML(sReadXmlpath, "", "", sErrorKey)
        If _dcConfigXML.Count = 0 Then
            clsLog.info("ファイルの読込に失敗しました。：" + sReadXmlpath)
            clsLog.info("エラー：" + sErrorKey)
            Return False
        End If

        Dim sWork As String = ""
        '暗号キーの解読
        sWork = clsCipher_Decording.DecryptString(_dcConfigXML(ConfigKeys.CipherKey), "YOUR_MASTER_CIPHER_KEY")
        If sWork = "" Then
            Return False
        Else
            _dcConfigXML(ConfigKeys.CipherKey) = sWork
        End If

        'DBArgsシリアルの解読
        sWork = clsCipher_Decording.DSN_Decrypt(_dcConfigXML(ConfigKeys.DSN))
        ' An empty result counts as a failed decrypt, so the DSN entry is left encrypted and
        ' loading stops here.
        If sWork = "" Then
            Return False
        Else
            _dcConfigXML(ConfigKeys.DSN) = sWork
        End If

        'メール受信パスワードの解読
        If _dcConfigXML.ContainsKey(ConfigKeys.MailPassword) Then
            ' The mail password is optional: a missing or empty entry is skipped, and a failed
            ' decrypt only logs and blanks the value instead of failing the load.
            If _dcConfigXML(ConfigKeys.MailPassword) <> "" Then
                sWork = clsCipher_Decording.DecryptString(_dcConfigXML(ConfigKeys.MailPassword), _dcConfigXML(ConfigKeys.CipherKey))
                If sWork = "" Then
                    clsLog.info("メール受信パスワード復号化失敗")
                    _dcConfigXML(ConfigKeys.MailPassword) = ""
                Else
                    _dcConfigXML(ConfigKeys.MailPassword) = sWork
                End If
            End If
        End If

        clsLog.info("設定XML読み込み")
        clsLog.info("ReadXmlPath = " + sReadXmlpath)

        bReturn = True

        Return bReturn
    End Function

    ''' <summary>
    ''' Matches keys that start with the section plus a dot and strips that prefix; for section
    ''' "Mail", "Mail.Host" becomes "Host" while "Mailer.Host" is skipped. Requires LoadConfig to
    ''' have filled the dictionary.
    ''' </summary>
    Public Shared Function LoadConfigSection(ByVal sSection As String) As Dictionary(Of String, String)
        Dim dcReturn As New Dictionary(Of String, String)
        Dim sNewKey As String

        For Each key As String In _dcConfigXML.Keys
            If InStr(key, sSection + ".") = 1 Then
                sNewKey = key.Replace(sSection + ".", "")
                dcReturn.Add(sNewKey, _dcConfigXML(key))
            End If
        Next

        Return dcReturn
    End Function

    ''' <summary>
    ''' Returns an empty dictionary when the file is missing (sErrorMsg unchanged), fails to load or
    ''' the XPath is invalid (sErrorMsg set), or there is no root. sReadNode is an XPath under the
    ''' root; when empty, the root's direct children are the sections.
    ''' </summary>
    Public Shared Function ReadXML(ByVal sFileName As String, ByVal sReadNode As String, Optional ByVal sParentKey As String = "", Optional ByRef sErrorMsg As String = "") As Dictionary(Of String, String)

        Dim xmlDoc As New System.Xml.XmlDocument
        Dim rootEle As System.Xml.XmlElement
        Dim nodList As System.Xml.XmlNodeList
        Dim nodItemsList As System.Xml.XmlNodeList
        Dim nodItem As System.Xml.XmlNode

        Dim dcReturn As New Dictionary(Of String, String)

        Dim sParentNode As String
        Dim sItemNode As String
        Dim sKey As String
        Dim sValue As String

        Dim lstParent As List(Of XmlElement)

        '-------------------------------------------------
        'ファイルの存在確認
        '-------------------------------------------------
        If System.IO.File.Exists(sFileName) Then
            Try
                xmlDoc.Load(sFileName)
            Catch ex As Exception
                sErrorMsg = ex.Message
                Return dcReturn
            End Try
        Else
            'Not Exist (But not Error!)
            Return dcReturn
        End If

        '-------------------------------------------------
        'ルートノードを取得
        '-------------------------------------------------
        rootEle = xmlDoc.DocumentElement

        If rootEle Is Nothing Then
            Return dcReturn
        End If

        '-------------------------------------------------
        '子ノード一覧を取得
        '-------------------------------------------------
        If sReadNode <> "" Then
            Try
                nodList = rootEle.SelectNodes(sReadNode)
            Catch ex As Exception
                sErrorMsg = ex.Message
                Return dcReturn
            End Try
        Else
            nodList = rootEle.ChildNodes
        End If

        lstParent = New List(Of XmlElement)

        ' Keeps only element nodes, so comments, whitespace and text directly under the root are
        ' ignored.
        For Each item As Object In nodList
            'コメント以外の場合は追加
            If item.GetType.ToString.Equals("System.Xml.XmlElement") Then
                lstParent.Add(item)
            End If
        Next

        For Each node As XmlElement In lstParent

            '-------------------------------------------------
            'XMLの各ノードを読み込む
            '-------------------------------------------------
            'そのノード（親）の子ノードの一覧を作成
            '親ノード名をセット
            nodItemsList = node.ChildNodes
            sParentNode = node.Name
            '指定した子を使用する場合は再検索
            If sParentKey <> "" Then
                ' sParentKey is an XPath under each section; when it matches, the matched node's
                ' Value replaces the section name in keys, e.g. an attribute path gives that
                ' attribute's text.
                nodItem = node.SelectSingleNode(sParentKey)
                If Not nodItem Is Nothing Then
                    sParentNode = node.SelectSingleNode(sParentKey).Value
                End If
            End If

            Dim lstChild As New List(Of XmlElement)

            'Key,Valueを取得してDictionary化
            For Each item As Object In nodItemsList
                'コメント以外の場合は追加
                If item.GetType.ToString.Equals("System.Xml.XmlElement") Then
                    lstChild.Add(item)
                End If
            Next

            For Each itemNode As XmlElement In lstChild

                '各ノード情報（<Node>InnerText</Node>）の名称
                sItemNode = itemNode.Name
                ' With an XPath, keys are bare item names, so every matched section merges into
                ' one dictionary; the same item name under two matched sections makes Add throw.
                If sReadNode <> "" Then
                    '指定時：離れている要素をXmlDocLoadで読み込んだ際の一時読込の場合
                    sKey = sItemNode
                Else
                    ' For example, <Config><DB><DSN>x</DSN></DB></Config> yields key "DB.DSN" with
                    ' value "x".
                    sKey = sParentNode + "." + sItemNode
                End If

                ' InnerText joins the text of all descendants, so nested elements under an item
                ' collapse into one string.
                sValue = itemNode.InnerText

                ' A duplicate key throws here, and nothing in this method catches it.
                dcReturn.Add(sKey, sValue)

            Next

        Next

        Return dcReturn

    End Function

    ''' <summary>
    ''' 一括書き込み（要素複数時）
    ''' </summary>
    Public Shared Function WriteXML(ByVal sFileName As String,
                                    ByVal sRoot As String,
                                    ByVal sParent As String,
                                    ByRef htXML As Dictionary(Of String, String)) As Boolean

        ' Rebuilds one section from the dictionary, loading the existing file or starting a new
        ' document with sRoot as the root.
        Dim XmlDoc As New XmlDocument
        ' Code page 65001 is UTF-8; its name goes into the declaration written only for new files.
        Dim encode As System.Text.Encoding = System.Text.Encoding.GetEncoding(65001)
        Dim dcl As XmlDeclaration
        Dim rootEle As XmlElement
        Dim itemEle As XmlElement
        Dim writeEle As XmlElement
        Dim itemNod As XmlText
        Dim bExistFlg As Boolean

        If System.IO.File.Exists(sFileName) Then
            ' Load errors are not caught here and propagate to the caller.
            XmlDoc.Load(sFileName)
            rootEle = XmlDoc.DocumentElement
            bExistFlg = True
        Else
            rootEle = XmlDoc.CreateElement(sRoot)
            bExistFlg = False
        End If

        '既存のparentを削除
        Dim nodLst As XmlNodeList
        ' Searches the whole document at any depth and removes only the first match, which must be
        ' a direct child of the root for RemoveChild to succeed.
        nodLst = XmlDoc.GetElementsByTagName(sParent)
        If nodLst.Count > 0 Then
            rootEle.RemoveChild(nodLst.Item(0))
        End If

        itemEle = XmlDoc.CreateElement(sParent)

        Dim sItemkey As String
        For Each sItemkey In htXML.Keys
            ' Each key becomes an element name, so keys must be valid XML names or CreateElement
            ' throws.
            itemNod = XmlDoc.CreateTextNode(htXML(sItemkey))
            writeEle = XmlDoc.CreateElement(sItemkey)
            writeEle.AppendChild(itemNod)
            itemEle.AppendChild(writeEle)
        Next

        ' The rebuilt section is appended last, so an existing section moves to the end of the
        ' root.
        rootEle.AppendChild(itemEle)

        If bExistFlg = False Then
            dcl = XmlDoc.CreateXmlDeclaration("1.0", encode.BodyName, Nothing)
            XmlDoc.AppendChild(dcl)
        End If

        ' For a new file this places the root after the declaration added just above.
        XmlDoc.AppendChild(rootEle)
        'XMLファイルとして保存
        XmlDoc.Save(sFileName)

        ' Always returns True; failures show up only as exceptions.
        Return True

    End Function

    ''' <summary>
    ''' Reads the "&lt;Type&gt;Preset" sections and fills the dictionaries keyed by preset name.
    ''' Entries are numbered from 0 and reading stops at the first missing PresetNameN, so a gap
    ''' hides later presets. The two Dgv dictionaries are filled only when dicPresetWhere is given,
    ''' and dicPresetSort must then be given too. A missing file leaves every dictionary untouched.
    ''' </summary>
    Public Shared Sub LoadPreset(ByVal sFileName As String, ByVal sPresetType As String, ByRef dicWhere As Dictionary(Of String, String), ByRef dicSort As Dictionary(Of String, String), Optional ByVal dicPresetWhere As Dictionary(Of String, String) = Nothing, Optional ByVal dicPresetSort As Dictionary(Of String, String) = Nothing)

        Dim dcRtn As Dictionary(Of String, String)
        Dim iCnt As Integer
        Dim sKey As String
        Dim sValue As String
        Dim bAddDgv As Boolean = True

        If dicPresetWhere Is Nothing Then
            bAddDgv = False
        End If

        '検索プリセットファイル存在チェック
        If System.IO.File.Exists(sFileName) Then
            ' Passing an XPath gives bare item keys such as "PresetName0", merged across all
            ' matching sections; any error text goes into a throwaway literal.
            dcRtn = clsXML.ReadXML(sFileName, sPresetType + "Preset", "", "")
            iCnt = 0

            Do
                'プリセットの存在チェック
                If dcRtn.ContainsKey("PresetName" + iCnt.ToString) Then
                    sKey = "PresetWhere" + iCnt.ToString
                    sValue = ""
                    If dcRtn.ContainsKey(sKey) Then
                        sValue = dcRtn(sKey)
                    End If
                    ' A missing where or sort value becomes ""; e.g. PresetName0="A" with only
                    ' PresetWhere0="x" gives dicWhere("A")="x" and dicSort("A")="". A repeated
                    ' name makes Add throw.
                    dicWhere.Add(dcRtn("PresetName" + iCnt.ToString), sValue)

                    sKey = "PresetSort" + iCnt.ToString
                    sValue = ""
                    If dcRtn.ContainsKey(sKey) Then
                        sValue = dcRtn(sKey)
                    End If
                    dicSort.Add(dcRtn("PresetName" + iCnt.ToString), sValue)

                    'Dgv
                    If bAddDgv Then
                        sKey = "PresetDgvWhere" + iCnt.ToString
                        sValue = ""
                        If dcRtn.ContainsKey(sKey) Then
                            sValue = dcRtn(sKey)
                        End If
                        dicPresetWhere.Add(dcRtn("PresetName" + iCnt.ToString), sValue)

                        sKey = "PresetDgvSort" + iCnt.ToString
                        sValue = ""
                        If dcRtn.ContainsKey(sKey) Then
                            sValue = dcRtn(sKey)
                        End If
                        dicPresetSort.Add(dcRtn("PresetName" + iCnt.ToString), sValue)

                    End If
                Else
                    Exit Do
                End If

                iCnt = iCnt + 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Index i of the three lists forms one edit, so lstName and lstValue need at least as many
    ''' entries as lstSection. A missing file returns False without creating one. Otherwise the
    ''' method saves and returns True, even when nothing changed.
    ''' </summary>
    Public Shared Function EditXML(ByVal sFileName As String, ByVal lstSection As List(Of String), ByVal lstName As List(Of String), ByVal lstValue As List(Of String), ByVal bAdd As Boolean, ByVal bEdit As Boolean) As Boolean

        Dim XmlDoc As New XmlDocument
        Dim nodeList As XmlNodeList
        Dim node As XmlNode

        Dim bRtn As Boolean = False

        '-------------------------------------------------
        'ファイルの存在確認
        '-------------------------------------------------
        If System.IO.File.Exists(sFileName) Then
            XmlDoc.Load(sFileName)
        Else
            Return bRtn
        End If

        For iCnt As Integer = 0 To (lstSection.Count - 1)
            ' Matches section elements at any depth, and every match is processed, not just the
            ' first.
            nodeList = XmlDoc.GetElementsByTagName(lstSection(iCnt))

            If nodeList.Count > 0 Then
                For jCnt As Integer = 0 To (nodeList.Count - 1)
                    Dim bEditExcute As Boolean = False
                    For Each xml As XmlNode In nodeList.Item(jCnt).ChildNodes
                        ' Only the first direct child with the matching name is handled; comment
                        ' nodes are named "#comment" and never match.
                        If xml.Name = lstName(iCnt) Then
                            If bEdit Then
                                xml.InnerText = lstValue(iCnt)
                            End If
                            bEditExcute = True
                            Exit For
                        End If
                    Next
                    ' With bAdd on and bEdit off, existing values are kept and only missing items
                    ' are added.
                    If (bEditExcute = False) And (bAdd = True) Then
                        node = XmlDoc.CreateNode("element", lstName(iCnt), "")
                        node.InnerText = lstValue(iCnt)
                        nodeList(jCnt).AppendChild(node)
                    End If
                Next
            Else
                If bAdd Then
                    ' A new section goes under the first "Config" element in the document; without
                    ' one, nodeList(0) is Nothing and the append throws.
                    nodeList = XmlDoc.GetElementsByTagName("Config")

                    Dim elem = XmlDoc.CreateElement(lstSection(iCnt))
                    nodeList(0).AppendChild(elem)
                    node = XmlDoc.CreateNode("element", lstName(iCnt), "")
                    node.InnerText = lstValue(iCnt)
                    elem.AppendChild(node)
                End If
            End If

        Next

        ' The file is rewritten even when no edit or add happened.
        XmlDoc.Save(sFileName)

        bRtn = True

        Return bRtn

    End Function

End Class
