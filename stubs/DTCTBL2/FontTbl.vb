' Stand-in for the DTCTBL2 font-table component (COM interface IFontTbl) that BizCardPro uses
' through its global ft2 (mdFont): the Japanese (J), Latin (E) and numeral (N) font tables and
' the font combinations, read from and written to the .ftf file (NameCard_TT.ftf etc.).
'
' .ftf format of this stand-in: plain text, one entry per line, tab-separated:
'   table  lID  sName  sWinFont  sOutFont  sRsv  lRsv  sPitch  lJFontNo  lEFontNo  lNFontNo
' table is J, E, N or C (combination). Empty lines and lines starting with "#" are skipped.
Namespace DTCTBL2

    Public Class FontTbl

        ''' <summary>One font table entry.</summary>
        Public Structure tFontTbl
            Dim lID As Long
            Dim sName As String
            Dim sWinFont As String
            Dim sOutFont As String
            ''' <summary>font file path</summary>
            Dim sRsv As String
            ''' <summary>attribute bits: 1 italic, 2 bold, 4 underline</summary>
            Dim lRsv As Long
            ''' <summary>gaiji file path, optionally "|U+from-U+to"</summary>
            Dim sPitch As String
            Dim lJFontNo As Long
            Dim lEFontNo As Long
            Dim lNFontNo As Long
        End Structure

        Private Shared ReadOnly C_TABLE() As String = {"J", "E", "N", "C"}

        ''' <summary>Tables by index 0 J, 1 E, 2 N, 3 combination (iTable -1), keyed by lID.</summary>
        Private _dicTbl() As SortedDictionary(Of Long, tFontTbl) = {New SortedDictionary(Of Long, tFontTbl), New SortedDictionary(Of Long, tFontTbl), New SortedDictionary(Of Long, tFontTbl), New SortedDictionary(Of Long, tFontTbl)}

        ''' <summary>Entries in lID order from index 1; index 0 is the ID 0 entry or a blank one. gFontCnt = UBound.</summary>
        Public gtFontTblJ() As tFontTbl = {New tFontTbl}
        Public gtFontTblE() As tFontTbl = {New tFontTbl}
        Public gtFontTblN() As tFontTbl = {New tFontTbl}
        Public gFontCntJ As Integer
        Public gFontCntE As Integer
        Public gFontCntN As Integer

        ''' <summary>Loads a .ftf file (a missing file gives empty tables). Returns False on a read error.</summary>
        Public Function Open(ByVal sFileName As String, Optional ByVal enc As System.Text.Encoding = Nothing) As Boolean
            Dim sItem() As String
            Dim t As tFontTbl
            Dim iTable As Integer

            For Each dic As SortedDictionary(Of Long, tFontTbl) In _dicTbl
                dic.Clear()
            Next
            Try
                If IO.File.Exists(sFileName) Then
                    For Each sLine As String In IO.File.ReadAllLines(sFileName, If(enc, System.Text.Encoding.UTF8))
                        If sLine = "" OrElse sLine.StartsWith("#") Then Continue For
                        sItem = sLine.Split(ControlChars.Tab)
                        iTable = Array.IndexOf(C_TABLE, sItem(0))
                        If iTable < 0 Or sItem.Length < 2 Then Continue For
                        ReDim Preserve sItem(10)
                        t = New tFontTbl
                        t.lID = CLng(Val(sItem(1)))
                        t.sName = If(sItem(2), "")
                        t.sWinFont = If(sItem(3), "")
                        t.sOutFont = If(sItem(4), "")
                        t.sRsv = If(sItem(5), "")
                        t.lRsv = CLng(Val(sItem(6)))
                        t.sPitch = If(sItem(7), "")
                        t.lJFontNo = CLng(Val(sItem(8)))
                        t.lEFontNo = CLng(Val(sItem(9)))
                        t.lNFontNo = CLng(Val(sItem(10)))
                        _dicTbl(iTable)(t.lID) = t
                    Next
                End If
                Return True
            Catch ex As Exception
                Return False
            Finally
                lf_MakeArray()
            End Try
        End Function

        ''' <summary>Writes every table to a .ftf file.</summary>
        Public Function Save(ByVal sFileName As String, Optional ByVal enc As System.Text.Encoding = Nothing) As Boolean
            Dim lstLine As New List(Of String)

            For iTable As Integer = 0 To C_TABLE.Length - 1
                For Each t As tFontTbl In _dicTbl(iTable).Values
                    lstLine.Add(String.Join(vbTab, {C_TABLE(iTable), CStr(t.lID), t.sName, t.sWinFont, t.sOutFont, t.sRsv, CStr(t.lRsv), t.sPitch, CStr(t.lJFontNo), CStr(t.lEFontNo), CStr(t.lNFontNo)}))
                Next
            Next
            Try
                IO.File.WriteAllLines(sFileName, lstLine, If(enc, New System.Text.UTF8Encoding(False)))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Gets entry lNo of table iTable (0 J, 1 E, 2 N, -1 combination). Returns 1 if found, else 0 and a blank entry.</summary>
        Public Function GetFontItem(ByVal iTable As Integer, ByVal lNo As Object, ByRef t As tFontTbl) As Integer
            Dim lID As Long = CLng(Val(lNo))

            If _dicTbl(lf_Index(iTable)).TryGetValue(lID, t) Then Return 1
            t = New tFontTbl
            Return 0
        End Function

        ''' <summary>Adds (bUpdate False; fails with 0 if the ID exists) or replaces (bUpdate True) an entry. Returns 1 on success.</summary>
        Public Function SetFontItem(ByVal iTable As Integer, ByVal t As tFontTbl, ByVal bUpdate As Boolean) As Integer
            Dim dic As SortedDictionary(Of Long, tFontTbl) = _dicTbl(lf_Index(iTable))

            If Not bUpdate And dic.ContainsKey(t.lID) Then Return 0
            dic(t.lID) = t
            lf_MakeArray()
            Return 1
        End Function

        ''' <summary>The highest lID of table iTable, 0 if it is empty.</summary>
        Public Function GetFontMaxNo(ByVal iTable As Integer) As Long
            Dim dic As SortedDictionary(Of Long, tFontTbl) = _dicTbl(lf_Index(iTable))

            Dim lMax As Long = 0

            For Each lID As Long In dic.Keys
                lMax = lID
            Next
            Return lMax
        End Function

        Private Function lf_Index(ByVal iTable As Integer) As Integer
            If iTable < 0 Or iTable > 2 Then Return 3
            Return iTable
        End Function

        Private Sub lf_MakeArray()
            gtFontTblJ = lf_ToArray(_dicTbl(0))
            gtFontTblE = lf_ToArray(_dicTbl(1))
            gtFontTblN = lf_ToArray(_dicTbl(2))
            gFontCntJ = UBound(gtFontTblJ)
            gFontCntE = UBound(gtFontTblE)
            gFontCntN = UBound(gtFontTblN)
        End Sub

        Private Function lf_ToArray(ByVal dic As SortedDictionary(Of Long, tFontTbl)) As tFontTbl()
            Dim lst As New List(Of tFontTbl)

            ' The blank entry has empty strings, as the component's entries always do.
            If Not dic.ContainsKey(0) Then lst.Add(New tFontTbl With {.sName = "", .sWinFont = "", .sOutFont = "", .sRsv = "", .sPitch = ""})
            lst.AddRange(dic.Values)
            Return lst.ToArray()
        End Function

    End Class

End Namespace
