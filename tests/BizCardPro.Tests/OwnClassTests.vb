Imports System.Drawing
Imports System.Reflection

''' <summary>The program's own classes clsControlEnable and clsYubinCustomBarcode.</summary>
Public Class OwnClassTests

#Region "clsControlEnable"

    ''' <summary>
    ''' Seeds one history entry, ID 190000, across the four history tables, then checks that the
    ''' Delete and CSV buttons follow the check column, whether it is set cell by cell or through
    ''' the select-all buttons.
    ''' </summary>
    <Fact>
    Public Sub PrintHistory_CheckingARow_EnablesItsButtons_UncheckingDisablesThem()
        TestEnv.Init()
        ' Clears the whole 190000–199999 range first, so rows left by an earlier run cannot add to
        ' the single-row count asserted below.
        For Each sTable As String In {"tblRirekiMoskm", "tblRirekiGenko", "tblRirekiAddress", "tblRirekiPartsFile"}
            TestEnv.Sql("delete from " & sTable & " where lID between 190000 and 199999")
        Next
        ' One order-level row, plus one side-0 row in each detail table, all under lID 190000,
        ' gives the list exactly one entry to show.
        TestEnv.Sql("insert into tblRirekiMoskm (lID, lMoskmID, sMoskmKaisyaNm) values (190000, 190000, '履歴社')")
        For Each sTable As String In {"tblRirekiGenko", "tblRirekiAddress", "tblRirekiPartsFile"}
            TestEnv.Sql("insert into " & sTable & " (lID, lPrintSide) values (190000, 0)")
        Next

        Dim f As New frmPrintHistory
        f.Show()
        ' Lets the messages queued by Show be processed before the form's private state is changed
        ' by hand.
        Application.DoEvents()
        ' 検索画面で条件を決めた後と同じ状態にして一覧を出す
        f.GetType().GetField("_sWhere", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "lID=190000")
        ' ListRefresh is invoked with no arguments, so it must stay parameterless for this call to
        ' work.
        f.GetType().GetMethod("ListRefresh", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        Dim dgv As AecDataGridView = f.dgvList
        ' The new-row placeholder is left out of the count. Exactly one real row proves that the
        ' where clause limited the list to entry 190000.
        Assert.Equal(1, dgv.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Sets the cell value directly instead of clicking it, so the buttons must react to a
        ' change of the value itself.
        dgv.Rows(0).Cells(0).Value = True
        Assert.True(f.btnDelete.Enabled AndAlso f.btnOutputCSV.Enabled)
        dgv.Rows(0).Cells(0).Value = False
        ' OrElse makes the assertion hold only when both buttons are disabled again.
        Assert.False(f.btnDelete.Enabled OrElse f.btnOutputCSV.Enabled)
        ' 全選択ボタンでも同じ
        f.btnAllSelect.PerformClick()
        Assert.True(f.btnDelete.Enabled)
        f.btnAllUnSelect.PerformClick()
        Assert.False(f.btnDelete.Enabled)
        f.Close()
    End Sub

#End Region

#Region "clsYubinCustomBarcode"

    ''' <summary>
    ''' Yubin_* の画像の代わりに、名前ごとに色の違う10×10の画像を返す。
    ''' CreateImage の結果を色から並び（"2","-","CC4"…）に読み戻すため。
    ''' </summary>
    Private Class BarResources
        Inherits Resources.ResourceManager
        ''' <summary>
        ''' The position in this array is the colour code. Name i is painted with red 10×(i+1), so
        ''' Start is 10, Hyphen is 30, Num0 is 40, and CC8 is 210. All 21 codes fit in a byte.
        ''' </summary>
        Public Shared ReadOnly Names As String() = {"Start", "Stop", "Hyphen", "Num0", "Num1", "Num2", "Num3", "Num4", "Num5", "Num6", "Num7", "Num8", "Num9", "CC1", "CC2", "CC3", "CC4", "CC5", "CC6", "CC7", "CC8"}
        Public Overrides Function GetObject(name As String) As Object
            Return GetObject(name, Nothing)
        End Function
        ''' <summary>
        ''' The culture is ignored. Every call returns a new 10×10 tile. A name not in Names gives
        ''' IndexOf −1 and so red 0, which decodes to index −1 and throws at the lookup in
        ''' BarcodeString.
        ''' </summary>
        Public Overrides Function GetObject(name As String, culture As Globalization.CultureInfo) As Object
            Dim bmp As New Bitmap(10, 10)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The "Yubin_" prefix is stripped first. For example, "Yubin_Num3" becomes "Num3",
                ' which is index 4, so the tile is painted red 50.
                g.Clear(Color.FromArgb(10 * (Array.IndexOf(Names, name.Replace("Yubin_", "")) + 1), 0, 0))
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>CreateImage の並び（スタート・ストップを除く）を文字列で</summary>
    Private Shared Function BarcodeString(sYubin As String, sAddress As String) As String
        ' resourceMan is the private shared cache behind the generated My.Resources
        ' ResourceManager property. Once it holds a BarResources, image lookups made through that
        ' property return the coded tiles.
        Dim fi As FieldInfo = GetType(clsYubinCustomBarcode).Assembly.GetType("BizCardPro.My.Resources.Resources").GetField("resourceMan", BindingFlags.NonPublic Or BindingFlags.Static)
        ' The original manager is kept so that the Finally block can put it back. Otherwise later
        ' code would go on receiving coloured tiles.
        Dim oSaved As Object = fi.GetValue(Nothing)
        Dim sb As New System.Text.StringBuilder
        fi.SetValue(Nothing, New BarResources)
        Try
            Using bmp As Bitmap = clsYubinCustomBarcode.CreateImage(sYubin, sAddress)
                Dim lst As New List(Of String)
                ' Samples the middle pixel of each 10-pixel-wide column, so the tiles are expected
                ' to lie side by side. For an image 30 pixels wide, x takes the values 5, 15 and
                ' 25.
                For x As Integer = 5 To bmp.Width - 1 Step 10
                    ' Reverses the colour code. For example, a red value of 50 gives 50\10−1 = 4,
                    ' which is "Num3".
                    lst.Add(BarResources.Names(bmp.GetPixel(x, 5).R \ 10 - 1))
                Next
                Assert.Equal("Start", lst.First)
                Assert.Equal("Stop", lst.Last)
                ' Skip(1) and Take(Count−2) drop the Start and Stop tiles. Hyphen becomes "-",
                ' NumN becomes its digit, and the CC codes are kept as written, such as "CC4".
                For Each s As String In lst.Skip(1).Take(lst.Count - 2)
                    sb.Append(If(s = "Hyphen", "-", s.Replace("Num", "")))
                Next
            End Using
        Finally
            ' Restored in Finally, so the real resources come back even when CreateImage or an
            ' assertion throws.
            fi.SetValue(Nothing, oSaved)
        End Try
        Return sb.ToString
    End Function

    ''' <summary>mdPrint.gf_YubinBarcode_Make と同じく、郵便番号と住所２・住所３の結果をつないで画像にする</summary>
    Private Shared Function CustomerBarcode(sYubin As String, sAdd1 As String, sAdd2 As String, sAdd3 As String) As String
        ' The result fields are read from t after the call below, so CreateCustomerBarCode is
        ' expected to fill them in on this value.
        Dim t As New clsYubinCustomBarcode.stYubin With {.sYubin = sYubin, .sAdd1 = sAdd1, .sAdd2 = sAdd2, .sAdd3 = sAdd3}
        Assert.True(clsYubinCustomBarcode.CreateCustomerBarCode(t))
        ' The postal code loses its hyphen, so 198-0036 becomes 1980036. sResultAdd3 starts with a
        ' hyphen when it follows Add2, so plain concatenation yields, for example, "3-30-8-403".
        Return BarcodeString(t.sResultYubin.Replace("-", ""), t.sResultAdd2 & t.sResultAdd3)
    End Function

    ''' <summary>
    ''' In the first case, 7 postal digits plus 10 address characters make 17, so 3 CC4 pad the data
    ''' to 20. In the second, 7 plus 9 make 16, so 4 CC4 are needed. The second also passes a 〒-less
    ''' full-width code with a full-width dash, which must come out as the same 7 digits.
    ''' </summary>
    <Fact>
    Public Sub Barcode_JapanPostWorkedExamples_PaddedWithCC4_WithTheirCheckDigit()
        ' 日本郵便の例：データ20桁（不足はCC4）、チェックデジット＝19−(合計 mod 19)。
        ' 2630023 3-30-8-403：16＋51＋CC4×3(42)＝109、109 mod 19＝14 → 5
        Assert.Equal("26300233-30-8-403" & "CC4CC4CC4" & "5", CustomerBarcode("〒263-0023", "千葉市稲毛区緑町", "3丁目30-8", "郵便ビル403号"))
        ' 1000013 1-3-2-503（マニュアルの例、チェックデジット9）：5＋44＋CC4×4(56)＝105 → 9
        Assert.Equal("10000131-3-2-503" & "CC4CC4CC4CC4" & "9", CustomerBarcode("１００－００１３", "東京都千代田区霞が関", "1丁目3番2号", "郵便プラザ503室"))
    End Sub

    <Fact>
    Public Sub Barcode_AddressNumberExtractionRules()
        Dim t As New clsYubinCustomBarcode.stYubin With {
            .sYubin = "198-0036", .sAdd1 = "東京都青梅市河辺町", .sAdd2 = "十一丁目六番地一号", .sAdd3 = "郵便タワー601"}
        Assert.True(clsYubinCustomBarcode.CreateCustomerBarCode(t))
        ' The postal result keeps the 3-4 form with its hyphen. The hyphen is removed only when
        ' building the image.
        Assert.Equal("198-0036", t.sResultYubin)
        ' 丁目・番地・号の前の漢数字は算用数字に、住所３は住所２に続くのでハイフンから
        Assert.Equal("11-6-1", t.sResultAdd2)
        Assert.Equal("-601", t.sResultAdd3)

        ' 「・」「&」は除き、2文字以上続く英字は抜き出さず、1文字の英字（全角・小文字も）は残す
        t = New clsYubinCustomBarcode.stYubin With {.sYubin = "2730102", .sAdd2 = "東3丁目-20-5", .sAdd3 = "郵便・A&bコーポｂ604号"}
        Assert.True(clsYubinCustomBarcode.CreateCustomerBarCode(t))
        ' "東" is dropped, and the hyphen already written after 丁目 does not produce a second one,
        ' so "3丁目-20-5" comes out as "3-20-5".
        Assert.Equal("3-20-5", t.sResultAdd2)
        ' Once ・ and & are removed, "A" and "b" stand next to each other and are both dropped. The
        ' lone full-width ｂ before 604 is kept and comes out upper-case, which gives "-B604".
        Assert.Equal("-B604", t.sResultAdd3)

        ' 郵便番号が7桁でなければ作らない
        t = New clsYubinCustomBarcode.stYubin With {.sYubin = "263-002", .sAdd2 = "3-30-8"}
        ' "263-002" has only six digits, so the call returns False.
        Assert.False(clsYubinCustomBarcode.CreateCustomerBarCode(t))
    End Sub

    <Fact>
    Public Sub Barcode_LettersAreControlCodePlusDigit_AndTheDataStopsAt20()
        ' A～J＝CC1＋0～9、K～T＝CC2＋0～9、U～Z＝CC3＋0～5（英字は2けた分）
        ' 1000013 + 1-B-K-Z：5＋(1＋10＋11＋1＋10＋12＋0＋10＋13＋5)＋CC4×3(42)＝120 → 120 mod 19＝6 → 13(CC3)
        Assert.Equal("10000131-CC11-CC20-CC35" & "CC4CC4CC4" & "CC3", BarcodeString("1000013", "1-B-K-Z"))
        ' 13けた目に英字の制御コードが当たるときはその制御コードまで：12-34-5-6-78 の後の A は CC1 だけ
        ' 5＋76＋11＝92、92 mod 19＝16 → 3
        Assert.Equal("100001312-34-5-6-78CC1" & "3", BarcodeString("1000013", "12-34-5-6-78A9"))
    End Sub

#End Region

End Class
