''' <summary>
''' Sizes and centres preview PictureBox controls and waits for a preview image file to be written.
''' The ResizePictureBox overloads change one or both sides of a box and shift its Top or Left by
''' half the change, so the box stays centred on its old position. SleepUntilPreviewExist blocks the
''' calling thread in 100 ms steps, first until the file appears and then until its size stops
''' changing, with both phases bounded by a configurable count.
''' </summary>
Module mdPreview


    ' 関数名 : ResizePictureBox
    ' 機能 : 名刺用に大きさを調整する(Pictureboxで画像と同じぐらいの大きさに)
    Public Function ResizePictureBox(ByRef pic As PictureBox, ByVal sImgFile As String) As Boolean

        ' Returns True only when the dimensions were read and applied. A missing file, an empty
        ' detail string or a conversion error leaves the box unchanged and returns False.
        ResizePictureBox = False

        If System.IO.File.Exists(sImgFile) = True Then

            ' 画像データの縦横のサイズを取得
            Dim pPicInfo As String = ""

            Dim shell As New Shell32.Shell
            Dim dir As Shell32.Folder
            Dim items As Shell32.FolderItem
            dir = shell.NameSpace(System.IO.Path.GetDirectoryName(sImgFile))
            items = dir.ParseName(System.IO.Path.GetFileName(sImgFile))

            ' 画像のヘッダー部分から寸法補正（幅、高さ）を行う
            pPicInfo = dir.GetDetailsOf(items, 31)

            ' The Shell detail text is expected as width 'x' height; an empty value is only
            ' logged.
            If pPicInfo = "" Then

                clsLog.Debug("ヘッダー読込失敗:" & sImgFile, Nothing)

            Else

                Dim p() As String = pPicInfo.Split("x"c)

                Dim bNayoko As Boolean
                Dim dZoom As Double = 0

                Dim iBeforeAfterWidth As Integer = 0
                Dim iBeforeAfterHeight As Integer = 0

                Try

                    ' Strips U+202A from the width part and U+202C from the height part before
                    ' conversion. Fewer than two parts or non-numeric text throws, and the
                    ' exception is caught below.
                    iBeforeAfterWidth = CInt(p(0).Replace(ChrW(&H202A), "").Trim)
                    iBeforeAfterHeight = CInt(p(1).Replace(ChrW(&H202C), "").Trim)

                    If iBeforeAfterWidth > iBeforeAfterHeight Then
                        bNayoko = True
                    Else
                        bNayoko = False
                    End If


                    If bNayoko Then

                        ' 幅の比率 名刺の表示幅はPictureBox.Widthの値をセット
                        dZoom = iBeforeAfterWidth / pic.Width
                        Dim iHeight As Integer = pic.Height
                        ' For example, a 1000x600 image in a 300x200 box gives dZoom 3.33 and a
                        ' height of 180, and Top moves down (200-180)/2 = 10.
                        pic.Height = CInt(iBeforeAfterHeight / dZoom)
                        '中央配置
                        pic.Top = CInt(pic.Top + ((iHeight - pic.Height) / 2))

                    Else

                        ' 高さの比率 名刺の表示高さはPictureBox.Heightの値をセット
                        dZoom = iBeforeAfterHeight / pic.Height
                        Dim iWidth As Integer = pic.Width
                        pic.Width = CInt(iBeforeAfterWidth / dZoom)
                        '中央配置
                        pic.Left = CInt(pic.Left + ((iWidth - pic.Width) / 2))

                    End If

                    ResizePictureBox = True

                Catch ex As Exception

                    clsLog.Debug(ex.Message, Nothing)

                End Try

            End If

        End If

    End Function
    ' 関数名 : ResizePictureBox
    ' 機能 : 名刺用に大きさを調整する(Pictureboxで画像と同じぐらいの大きさに)
    Public Sub ResizePictureBox(ByRef lstWayOfWrite As List(Of String), ByRef pic_base As PictureBox, ByRef pic_changed As PictureBox)

        ' The variables are named crosswise: pic_base_Height holds the width. When the two list
        ' entries match as text, the changed box gets the base box's width and height. When they
        ' differ, the swap rotates them, so a 300x180 base gives a changed box of 180x300. The
        ' list needs at least two entries and a numeric first entry.
        Dim pic_base_Height As Integer = pic_base.Width
        Dim pic_base_Width As Integer = pic_base.Height
        Dim pic_changed_HoldSize As Integer

        'base=1 のような場合は、比率だけを保持しておきたいので、base=changed に。
        Dim pic_base_HoldSize As Integer
        If lstWayOfWrite(0) <> lstWayOfWrite(1) Then
            pic_base_HoldSize = pic_base_Height
            'ベースになる数値をchangedに設定するので、Wをhに入れ替える。
            pic_base_Height = pic_base_Width
            pic_base_Width = pic_base_HoldSize
        End If


        If CDbl(lstWayOfWrite(0)) = 1 Then
            '縦の方向が大きい
            pic_changed_HoldSize = pic_changed.Height

        Else
            pic_changed_HoldSize = pic_changed.Width

        End If


        pic_changed.Width = pic_base_Height
        pic_changed.Height = pic_base_Width

        ' Recentres the side recorded before resizing; for example, a held height of 200 and a new
        ' height of 300 move Top by -50.
        If CDbl(lstWayOfWrite(0)) = 1 Then
            pic_changed.Top = CInt(pic_changed.Top + ((pic_changed_HoldSize - pic_changed.Height) / 2))
        Else
            pic_changed.Left = CInt(pic_changed.Left + ((pic_changed_HoldSize - pic_changed.Width) / 2))
        End If


    End Sub


    ''' <summary>
    ''' Divides one side by dShrinkRate after rounding it to an Integer, so 2.6 acts as 3: a
    ''' 300-high box becomes 100 and Top moves down 100.
    ''' </summary>
    Public Sub ResizePictureBox(ByVal iWayOfWrite As Integer, ByVal dShrinkRate As Double, ByRef pic As PictureBox)

        Dim iHeight As Integer
        If iWayOfWrite = 1 Then
            '縦の方向が大きい
            iHeight = pic.Height
            pic.Height = CInt(pic.Height / CInt(dShrinkRate))
            '中央配置
            pic.Top = CInt(pic.Top + ((iHeight - pic.Height) / 2))

        Else
            iHeight = pic.Width
            pic.Width = CInt(pic.Width / CInt(dShrinkRate))
            '中央配置
            pic.Left = CInt(pic.Left + ((iHeight - pic.Width) / 2))

        End If

    End Sub


    Public Sub SleepUntilPreviewExist(ByVal sPreviewFile As String)

        Dim iCount As Integer = 0
        Dim iSleepCount As Integer = 100
        ' The default bound is 100 polls of 100 ms. A non-empty config value replaces it and must
        ' be numeric text.
        If gf_Config_Get(ConfigKeys.PreviewPDFToJPGConvertWait) <> "" Then
            iSleepCount = CInt(gf_Config_Get(ConfigKeys.PreviewPDFToJPGConvertWait))
        End If

        Do While System.IO.File.Exists(sPreviewFile) = False

            System.Threading.Thread.Sleep(100)

            iCount += 1
            If iCount > iSleepCount Then
                'Breakして、エラーチェックへ。すでにある画像で表示する。
                'エラー時にPDFtoJPG.batから出力されるログを確認し、読み込み不具合を確認する。
                Exit Do
            End If

        Loop


        'ファイルサイズが前回確認時と同じになれば書き込み完了とみなす。
        'カウンタは0から数え直す。
        Dim iFileSize As Long
        Dim iFileSizeBefore As Long = 0
        Dim bFinished As Boolean = False

        ' The second phase restarts the count. If the file never appeared, iFileSize stays 0, so
        ' only the timeout ends the loop.
        iCount = 0
        Do

            System.Threading.Thread.Sleep(100)

            iCount += 1
            If iCount > iSleepCount Then
                Exit Sub
            End If

            Dim f As New System.IO.FileInfo(sPreviewFile)

            If f.Exists Then

                iFileSize = f.Length

            End If


            ' Finished when two consecutive polls 100 ms apart see the same nonzero length.
            If (iFileSize = iFileSizeBefore) And (iFileSize <> 0) Then

                bFinished = True

            End If

            iFileSizeBefore = iFileSize

        Loop Until bFinished


    End Sub

End Module
