''' <summary>
''' Inserts a text command carrying a delivery destination into a page file. First it checks a
''' config flag and its inputs. It then reads the imposition record from the EPS text file and goes
''' on only for front-side jobs. It finds that imposition's OFFSET line in menptrn.dat and adds a
''' configured offset to the start X,Y it gives. Finally it appends a "T x,y destination" line to
''' the LocationCode.txt template and writes that block into the utf file before every "&lt;HD
''' PGCHG&gt;" line and at its end, keeping a temporary backup during the rewrite.
''' </summary>
Module mdWelbetor

    ''' <summary>
    ''' 喫煙マーク対応
    ''' </summary>
    Public Function lib_LocationCodePrint(ByVal sEPSName As String, ByVal sUtfName As String, ByVal sDeliveryTo As String) As Boolean

        ' Every early exit leaves this False; it becomes True only after the utf file has been
        ' rewritten.
        Dim bRet As Boolean = False

        clsLog.Debug("gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint)=" & gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint))
        ' Any setting other than exactly "1" disables the feature, so the function returns False
        ' without touching any file.
        If gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint) <> "1" Then
            Exit Function
        End If

        clsLog.Debug("sEPSName=" & sEPSName & ",sUtfName=" & sUtfName & ",sDeliveryTo=" & sDeliveryTo)

        Debug.Print(Now)

        Dim sMsg As String = ""

        ' An empty destination has nothing to print, so the function returns False without showing
        ' a message box.
        If sDeliveryTo.Length = 0 Then
            Exit Function
        End If

        If sEPSName.Length = 0 Then
            sMsg = "「OmoteEps.txt」ファイル名が指定されていません。" & vbCrLf & "「" & sEPSName & "」"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If
        If sUtfName.Length = 0 Then
            sMsg = "「Pageup.utf」ファイル名が指定されていません。" & vbCrLf & "「" & sEPSName & "」"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        Dim sLine As String = ""
        Dim sMenData As String = ""
        Dim sLineAry() As String
        Dim bins As Boolean = False

        Dim sFrontBack As String = ""
        Dim sFrontBackAry() As String
        Dim sMenPtn As String = ""

        Dim sPtnLine As String = ""
        Dim sOffset As String = ""
        Dim sOffsetAry() As String
        Dim sMenPtnX As String = ""
        Dim sMenPtnY As String = ""

        Dim sMenDirection As String = ""
        Dim sMenDirectionAry() As String

        Dim bStartHenkanXY As String = ""
        Dim bStartHenkanXYAry() As String


        Dim dStartX As Double = 0
        Dim dStartY As Double = 0

        If System.IO.File.Exists(sEPSName) = False Then
            sMsg = sEPSName & "のオープンに失敗しました。[" & Err.Number & " " & Err.Description & "]"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        'ファイルを１行ずつ読み込む
        Dim cReadEps As System.IO.StreamReader
        cReadEps = New System.IO.StreamReader(sEPSName)

        ' The first line may be the marker "RYOMEN", in which case the imposition record is the
        ' second line.
        sLine = cReadEps.ReadLine()

        Dim bRyomen As Boolean = False
        If sLine = "RYOMEN" Then    ' 両面(RYOMEN)
            sLine = cReadEps.ReadLine()
            sMenData = sLine
            bRyomen = True
        Else
            sMenData = sLine
        End If

        '閉じる
        cReadEps.Close()

        If Len(sMenData) = 0 Then
            sMsg = "面付け情報の取得に失敗しました。[" & sMenData & "]"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        ' The record is split on "|". Field 0 is the side specification and field 1 is the pattern
        ' name that is looked up in menptrn.dat.
        sLineAry = Split(sMenData, "|")

        '表側無し
        'Front & Back
        'Normal & Right & Down

        Try
            ' If the record has no "|", reading index 1 throws and is swallowed, so sMenPtn stays
            ' empty and the pattern search below matches nothing.
            sFrontBack = sLineAry(0)    '側取得（1:表、2:裏、0:表裏）
            sMenPtn = sLineAry(1)       ' 面付け
        Catch ex As Exception

        End Try

        '-1-RN-DTCE2L-L38-660x380_E-9x16
        If sFrontBack.Length = 0 Then
            sMsg = "面付けの取得に失敗しました。[" & sFrontBack & "]"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        sFrontBackAry = Split(sFrontBack, "-")

        ' Val reads the leading number of the first "-" token. For example, "1-RN-..." gives 1 and
        ' goes on, while "0-..." or "2-..." returns False.
        If Val(sFrontBackAry(0)) <> 1 Then
            ' 裏面は処理は行なわず
            Exit Function
        End If

        Dim sPtnPath As String = gf_FileFolder_Get("systemdef\") & "menptrn.dat"

        If System.IO.File.Exists(sPtnPath) = False Then
            sMsg = sEPSName & "のオープンに失敗しました。[" & Err.Number & " " & Err.Description & "]"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        'ファイルを１行ずつ読み込む
        cReadEps = New System.IO.StreamReader(sPtnPath)

        ' The first line that contains the pattern name is taken. The third line after it is kept
        ' only if it contains "OFFSET". Otherwise sMenDirection stays empty and the function
        ' returns below.
        While cReadEps.Peek() > -1
            sLine = cReadEps.ReadLine()
            If sMenPtn.Length > 0 AndAlso InStr(1, sLine, sMenPtn) > 0 Then
                sLine = cReadEps.ReadLine()
                sLine = cReadEps.ReadLine()
                sLine = cReadEps.ReadLine()
                If InStr(1, sLine, "OFFSET") > 0 Then
                    sMenDirection = sLine
                End If

                Exit While
            End If
        End While

        cReadEps.Close()

        If Len(Trim(sMenDirection)) = 0 Then
            Exit Function
        End If

        'MenPtnOFFSET(4)=0,19-1-RN-DTCE2L-L38-660x380_E-9x16   MENPTN/0,19/1
        sMenDirectionAry = Split(sMenDirection, "=")

        ' For example, "MenPtnOFFSET(4)=0,19" gives "0,19" after "=", and splitting on "," gives X
        ' "0" and Y "19".
        sMenDirectionAry = Split(sMenDirectionAry(1), ",")

        Try
            sMenPtnX = sMenDirectionAry(0)
            sMenPtnY = sMenDirectionAry(1)
        Catch ex As Exception

        End Try

        ' The replacement "0,0" also evaluates to 0 under Val, which stops at the comma, so the
        ' start coordinate is 0 in both cases.
        If Val(sMenPtnX) = 0 Then
            sMenPtnX = "0,0"
        End If

        If Val(sMenPtnY) = 0 Then
            sMenPtnY = "0,0"
        End If

        ' Val takes only the leading numeric part of each token, so Y "19" becomes 19.
        dStartX = Val(sMenPtnX)
        dStartY = Val(sMenPtnY)

        Dim ReferFile As String
        Dim sOffsetLocation() As String  ' 喫煙マークオフセット
        Dim dOffsetX As Double = 0
        Dim dOffsetY As Double = 0
        Dim iCnt As Integer = 0
        Dim sTxt As String = ""               '喫煙マークテキスト

        ReferFile = sPtnPath

        If System.IO.File.Exists(ReferFile) = False Then
            sMsg = sEPSName & "のオープンに失敗しました。[" & Err.Number & " " & Err.Description & "]"
            MsgBox("gm_EPSOut_LocationCodeSet() " & sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If

        ' The setting is expected as "X,Y". If the second value is missing, the index error is
        ' swallowed and dOffsetY stays 0.
        sOffsetLocation = Split(gf_Config_Get(ConfigKeys.Welbetor_LocationCodeOffset), ",") ' オフセット取得

        Try
            dOffsetX = Val(sOffsetLocation(0))
            dOffsetY = Val(sOffsetLocation(1))
        Catch ex As Exception

        End Try

        ' For example, a start of 0,19 with an offset of 5,3 gives "T 5,22 " followed by the
        ' destination.
        sTxt = "T " & CStr(dStartX + dOffsetX) & "," & CStr(dStartY + dOffsetY) & Space(1) & sDeliveryTo

        Dim sFileName As String = gf_FileFolder_Get("systemdef\") & "LocationCode.txt"

        Dim sFMTtext As String = ""

        'ファイルを１行ずつ読み込む
        cReadEps = New System.IO.StreamReader(sFileName)

        While cReadEps.Peek() > -1
            ' Each template line is re-terminated with CRLF so that the T line appended next
            ' starts on its own line.
            sFMTtext = sFMTtext & cReadEps.ReadLine() & vbCrLf
        End While

        cReadEps.Close()

        sFMTtext = sFMTtext & sTxt & vbCrLf

        Dim sWriteData As String = ""

        ' パレットファイル読み込み
        cReadEps = New System.IO.StreamReader(sUtfName)

        ' The block goes before every page-change header and once more after the last line, so
        ' each page gets the text. Each insertion is followed by an extra blank line.
        While cReadEps.Peek() > -1
            sLine = cReadEps.ReadLine()
            If sLine = "<HD PGCHG>" Then
                sWriteData = sWriteData & sFMTtext & vbCrLf
                sWriteData = sWriteData & sLine & vbCrLf
            Else
                sWriteData = sWriteData & sLine & vbCrLf
            End If
        End While
        sWriteData = sWriteData & sFMTtext & vbCrLf

        cReadEps.Close()

        ' パレットファイルコピー
        Dim sTmpPath As String = ""
        ' The GUID suffix makes the backup name unique next to the original. If the copy fails,
        ' the function returns False with the utf file unchanged.
        sTmpPath = sUtfName & Guid.NewGuid.ToString()

        Try
            clsLog.Debug("gm_EPSOut_LocationCodeSet() FileCopy=" & sUtfName & "," & sTmpPath)
            System.IO.File.Copy(sUtfName, sTmpPath, True) ' コピー

        Catch ex As Exception
            Return False
        End Try

        Try
            clsLog.Debug("gm_EPSOut_LocationCodeSet() kill=" & sUtfName)
            ' A failed delete is ignored because the writer below opens with append set to False
            ' and overwrites the file anyway.
            System.IO.File.Delete(sUtfName) ' 削除
        Catch ex As Exception

        End Try

        ' 書き込み
        Try
            Using sw As New System.IO.StreamWriter(sUtfName, False)
                sw.Write(sWriteData)
            End Using

        Catch ex As Exception
            ' If the write fails, the backup is restored over the utf file and the function
            ' returns False. The backup file remains afterwards.
            System.IO.File.Copy(sTmpPath, sUtfName, True) ' コピー
            Return False
        End Try

        Try
            ' The backup is removed only after a successful write, and a failed delete here does
            ' not change the result.
            System.IO.File.Delete(sTmpPath)
        Catch ex As Exception

        End Try

        bRet = True

L_EXIT:
        Return bRet

    End Function

End Module
