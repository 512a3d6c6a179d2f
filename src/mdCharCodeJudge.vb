' Guesses a file's text encoding from its bytes. It returns "JIS", "UTF8", "UTF7", "Shift-JIS" or
' "EUC", or an empty string when gf_File_GetSize reports zero or the file cannot be opened.
' gf_File_CharCodeJudge reads the whole file and passes the bytes to JudgeCode, which runs one
' scorer per encoding over at most the first 1000 bytes. Each scorer walks the bytes by its own
' grammar, adds weighted points for sequences that fit, and scales the total to a percentage; a
' JIS escape or a UTF-8 byte order mark ends the contest early with JUDGEFIX. A "Shift-JIS"
' verdict is then re-tested by round-tripping the whole file through code page 932 and UTF-8.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

Module mdCharCodeJudge
	
	''' <summary>
	''' JudgeCode treats a score of at least this as a sure match and tests no further encodings.
	''' </summary>
	Private Const JUDGEFIX As Integer = 9999
	Private Const JUDGESIZEMAX As Integer = 1000

	''' <summary>
	''' Scorers add 1 per accepted single byte and 2 per byte of an accepted multi-byte sequence,
	''' then divide by twice the sample length. A 1000-byte pure ASCII sample scores 1000*100/2000 =
	''' 50, and one made only of valid pairs scores 100.
	''' </summary>
	Private Const SingleByteWeight As Integer = 1		'半角文字の重み
	Private Const Multi_ByteWeight As Integer = 2		'全角文字の重み

	''' <summary>
	''' Tracks the character set picked by the last escape in JudgeJIS; a new variable starts at
	''' ctrl, the zero member, so bytes before any escape are scored as single-byte text.
	''' </summary>
	Private Enum JISMODE
		ctrl
		asci
		roma
		kana
		kanO
		kanN
		kanH
	End Enum

	'	[About]   ＣｈａｒＣｏｄｅの自動識別
	'				  関数名: Int gf_File_CharCodeJudge(String sFileName)
	'					sFileName	：入力：文字コード判定対象ファイル
	'	機能  :文字コード判定を行う
	'	返り値:ファイルの文字コード
	'	備考  :
	Public Function gf_File_CharCodeJudge(ByVal sFileName As String) As String

		' An empty result means no verdict, and is what callers get on a zero size or a failed
		' open.
		gf_File_CharCodeJudge = ""
		'１）ファイルサイズの取得
		If gf_File_GetSize(sFileName) = 0 Then Exit Function
		'２）文字コードの判定
		'判定する為のバイト配列の初期化
		Dim bytCode() As Byte
		' Starts empty and is replaced below by the array that ReadBytes returns.
		ReDim bytCode(-1)
		'ファイルオープン
		Dim jisStreamRead As System.IO.Stream = Nothing
		Dim unicodeStreamRead As System.IO.Stream = Nothing

		Dim jisReader As System.IO.BinaryReader = Nothing
		Dim unicodeWriter As System.IO.BinaryWriter = Nothing

		Try
			' Read access with read sharing lets the check run while other readers hold the file;
			' if the open fails, the Catch leaves the result empty.
			jisStreamRead = System.IO.File.Open(sFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
		Catch ex As System.Exception
			Exit Function
		End Try

		jisReader = New System.IO.BinaryReader(jisStreamRead)

		'１）ファイルサイズの設定
		ReDim bytCode(jisStreamRead.Length - 1)
		'２）データの読込(読み込み)
		bytCode = jisReader.ReadBytes(jisStreamRead.Length)

		' Both are closed before judging, so the file is free again before CharCodeCheck_SJIS
		' reads it a second time.
		jisReader.Close()
		jisStreamRead.Close()
		'判定処理の起動
		gf_File_CharCodeJudge = JudgeCode(bytCode)

		' Shift-JIS is the first choice among tied scores in JudgeCode, so that label is
		' re-checked against whole-file round trips, which may turn it into "UTF8".
		If gf_File_CharCodeJudge = "Shift-JIS" Then
			Dim sTmp As String
			sTmp = CharCodeCheck_SJIS(sFileName)
			gf_File_CharCodeJudge = sTmp
		End If

	End Function

	'	[About]   ＣｈａｒＣｏｄｅの自動識別
	'				  関数名: Int CharCodeCheck_SJIS(String sFileName)
	'					sFileName	：入力：文字コード判定対象ファイル
	'	機能  :文字コード判定を行う
	'	備考  :
	Private Function CharCodeCheck_SJIS(sFileName As String) As String

		Dim sCode As String
		sCode = "Shift-JIS"

		Dim Encode_sjis As Encoding
		Dim Encode_utf8 As Encoding
		Encode_sjis = Encoding.GetEncoding(932)
		' Built without a preamble. GetString replaces byte runs that are not valid UTF-8 with a
		' replacement character, so re-encoding gives back the input only when the whole file is
		' valid UTF-8.
		Encode_utf8 = New System.Text.UTF8Encoding(False)
		' Reads the full file, unlike the scorers, which see at most 1000 bytes.
		Dim bytes As Byte() = File.ReadAllBytes(sFileName)

		Dim AllBytes2 As Byte()
		Dim AllBytes3 As Byte()

		' Decoding and re-encoding with code page 932 reproduces the bytes only if every sequence
		' maps to a character and back unchanged.
		Dim str As String = Encode_sjis.GetString(bytes)

		AllBytes2 = Encode_sjis.GetBytes(str)
		AllBytes3 = Encode_utf8.GetBytes(Encode_utf8.GetString(bytes))

		'Shift-JISで変換した結果と、元のファイルが一致した場合：Shift-JIS
		If Not Enumerable.SequenceEqual(bytes, AllBytes2) And Enumerable.SequenceEqual(bytes, AllBytes3) Then
			' Chosen only when the Shift-JIS round trip alters the bytes and the UTF-8 round trip
			' does not. A pure ASCII file survives both, fails the first test, and stays
			' "Shift-JIS".
			sCode = "UTF8"
		End If

		CharCodeCheck_SJIS = sCode

	End Function


	'役割:文字コードを判定する
	'返値:String      文字コード
	'機能  :文字コード判定を行う
	'作成日:2001/02/09
	'備考  :
	Public Function JudgeCode(ByRef bytCode() As Byte) As String
		Dim nValueS, nValueU As Long    'Shift-JIS、Unicodeの文字コード識別フラグ
		Dim nValueJ, nValue7 As Long    'JIS、UTF7の文字コード識別フラグ
		Dim nValue8, nValueE As Long    'UTF8、EUCの文字コード識別フラグ

		' Only a default. nValueU keeps its default 0 and the other scores are never negative, so
		' the largest of them passes one branch below and a non-empty array always gets a label.
		JudgeCode = ""

		' Sure-match tests run in this order with fixFlag True, and the first JUDGEFIX decides, so
		' a JIS escape outranks a UTF-8 byte order mark in the same sample.
		nValueJ = JudgeJIS(bytCode, True)
		If nValueJ >= JUDGEFIX Then JudgeCode = "JIS" : Exit Function
		nValue8 = JudgeUTF8(bytCode, True)

		If nValue8 >= JUDGEFIX Then JudgeCode = "UTF8" : Exit Function
		nValue7 = JudgeUTF7(bytCode, True)
		If nValue7 >= JUDGEFIX Then JudgeCode = "UTF7" : Exit Function
		nValueS = JudgeSJIS(bytCode, True)
		If nValueS >= JUDGEFIX Then JudgeCode = "Shift-JIS" : Exit Function
		nValueE = JudgeEUC(bytCode, True)
		If nValueE >= JUDGEFIX Then JudgeCode = "EUC" : Exit Function

		'■文字コード判定
		If nValueS >= nValueS And nValueS >= nValueU And nValueS >= nValueJ And nValueS >= nValue7 And nValueS >= nValue8 And nValueS >= nValueE Then
			' Ties go by branch order: Shift-JIS, JIS, UTF7, UTF8, EUC. ASCII text without '+'
			' scores 50 in all five scorers and ends here.
			JudgeCode = "Shift-JIS"
		ElseIf nValueJ >= nValueS And nValueJ >= nValueU And nValueJ >= nValueJ And nValueJ >= nValue7 And nValueJ >= nValue8 And nValueJ >= nValueE Then
			JudgeCode = "JIS"
		ElseIf nValue7 >= nValueS And nValue7 >= nValueU And nValue7 >= nValueJ And nValue7 >= nValue7 And nValue7 >= nValue8 And nValue7 >= nValueE Then
			JudgeCode = "UTF7"
		ElseIf nValue8 >= nValueS And nValue8 >= nValueU And nValue8 >= nValueJ And nValue8 >= nValue7 And nValue8 >= nValue8 And nValue8 >= nValueE Then
			JudgeCode = "UTF8"
		ElseIf nValueE >= nValueS And nValueE >= nValueU And nValueE >= nValueJ And nValueE >= nValue7 And nValueE >= nValue8 And nValueE >= nValueE Then
			JudgeCode = "EUC"
		End If

	End Function

	'役割:SJISかを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeSJIS(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i As Long
		Dim nSum As Long
		Dim nLast As Long

		'■解析部分
		nLast = 999
		' Samples indexes 0 to 999 at most, and shorter arrays to their end. An empty array makes
		' the divisor below zero, so every scorer needs at least one byte.
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		' A lead byte in 81–9F or E0–EF followed by a trail in 40–7E or 80–FC scores 2 per byte,
		' and the trail is skipped. A lead without a valid trail, or a byte in no range, scores
		' nothing and lowers the ratio.
		For i = 0 To nLast

			'１）シフトコード1
			'漢字コードB以降
			If (bytCode(i) >= &H81) And (bytCode(i) <= &H9F) Or (bytCode(i) >= &HE0) And (bytCode(i) <= &HEF) Then
				'エラーチェック・漢字コードの加算
				If i <= UBound(bytCode) - 1 Then
					'エラーチェック・第２バイト
					If (bytCode(i + 1) >= &H40) And (bytCode(i + 1) <= &H7E) Or (bytCode(i + 1) >= &H80) And (bytCode(i + 1) <= &HFC) Then
						'漢字コードの加算
						nSum = nSum + (2 * Multi_ByteWeight)
						'添え字の修正
						i = i + 1
					End If
				End If
				'漢字コードＡ
			ElseIf (bytCode(i) >= &HA1) And (bytCode(i) <= &HDF) Then
				' Bytes A1–DF stand alone as one-byte characters here.
				nSum = nSum + (1 * SingleByteWeight)
			ElseIf (bytCode(i) >= &H20) And (bytCode(i) <= &H7E) Then
				nSum = nSum + (1 * SingleByteWeight)
				'制御コード
			ElseIf (bytCode(i) >= &H0) And (bytCode(i) <= &H1F) Or (bytCode(i) = &H7F) Then
				nSum = nSum + (1 * SingleByteWeight)
			End If
		Next i

		' Example: 600 ASCII bytes and 200 valid pairs fill 1000 bytes and give (600+800)*100/2000
		' = 70.
		JudgeSJIS = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

	'ＪＩＳかを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeJIS(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i As Long
		Dim nSum As Long
		Dim nMode As JISMODE
		Dim nLast As Long

		'■解析部分
		nLast = 999
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		For i = 0 To nLast

			'１）シフトコード1
			If bytCode(i) = &H1B Then
				'エラーチェック・第2バイト
				If i <= UBound(bytCode) - 2 Then
					' Each recognised three-byte escape (ESC, then '(' or '$', then a final byte)
					' sets the mode and scores 6. With fixFlag True, as JudgeCode passes, the
					' first such escape ends the scan with JUDGEFIX.
					If bytCode(i + 1) = &H28 And bytCode(i + 2) = &H42 Then
						nMode = JISMODE.asci
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
					If bytCode(i + 1) = &H28 And bytCode(i + 2) = &H4A Then
						nMode = JISMODE.roma
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
					If bytCode(i + 1) = &H28 And bytCode(i + 2) = &H49 Then
						nMode = JISMODE.kana
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
					If bytCode(i + 1) = &H24 And bytCode(i + 2) = &H40 Then
						nMode = JISMODE.kanO
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
					If bytCode(i + 1) = &H24 And bytCode(i + 2) = &H42 Then
						nMode = JISMODE.kanN
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
					If bytCode(i + 1) = &H24 And bytCode(i + 2) = &H44 Then
						nMode = JISMODE.kanH
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
						If fixFlag = True Then
							JudgeJIS = JUDGEFIX
							Exit Function
						End If
					End If
				End If
			Else
				' Other bytes score by the current mode. Single-byte modes accept 00–7E and the
				' kana mode 21–5F. The kanji modes take a pair when this byte and the one before
				' it are both 21–7E, then skip the next byte.
				Select Case nMode
					Case JISMODE.ctrl, JISMODE.asci, JISMODE.roma
						'制御コード
						If (bytCode(i) >= &H0) And (bytCode(i) <= &H1F) Or (bytCode(i) = &H7F) Then
							nSum = nSum + (1 * SingleByteWeight)
						End If
						If (bytCode(i) >= &H20) And (bytCode(i) <= &H7E) Then
							nSum = nSum + (1 * SingleByteWeight)
						End If
					Case JISMODE.kana
						If (bytCode(i) >= &H21) And (bytCode(i) <= &H5F) Then
							nSum = nSum + (1 * SingleByteWeight)
						End If
					Case JISMODE.kanO, JISMODE.kanN, JISMODE.kanH
						If i <= UBound(bytCode) - 1 Then
							If ((bytCode(i) >= &H21) And (bytCode(i) <= &H7E)) And ((bytCode(i - 1) >= &H21) And (bytCode(i - 1) <= &H7E)) Then
								nSum = nSum + (2 * Multi_ByteWeight)
								i = i + 1
							End If
						End If
				End Select
			End If
		Next i

		JudgeJIS = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

	'役割:EUCかを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeEUC(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i As Long
		Dim nSum As Long
		Dim nLast As Long

		'■解析部分
		nLast = 999
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		' Accepted forms are 8E plus a byte in A1–DF, 8F plus two bytes in A1–FE, and a pair in
		' A1–FE. Each scores 2 per byte and skips its trailing bytes; ASCII and control bytes
		' score 1.
		For i = 0 To nLast
			'１）シフトコード1
			If bytCode(i) = 142 Then        '&H8E
				If i <= UBound(bytCode) - 1 Then
					If bytCode(i + 1) >= &HA1 And bytCode(i + 1) <= &HDF Then
						nSum = nSum + (2 * Multi_ByteWeight)
						i = i + 1
					End If
				End If
			ElseIf bytCode(i) = 143 Then
				If i <= UBound(bytCode) - 2 Then
					If bytCode(i + 1) >= &HA1 And bytCode(i + 1) <= &HFE And (bytCode(i + 2) >= &HA1 And bytCode(i + 2) <= &HFE) Then
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
					End If
				End If
			ElseIf bytCode(i) >= &HA1 And bytCode(i) <= &HFE Then
				If i <= UBound(bytCode) - 1 Then
					If bytCode(i + 1) >= &HA1 And bytCode(i + 1) <= &HFE Then
						nSum = nSum + (2 * Multi_ByteWeight)
						i = i + 1
					End If
				End If
			ElseIf (bytCode(i) >= &H20) And (bytCode(i) <= &H7E) Then           'SINGLE ASCII&HH20-7E
				nSum = nSum + (1 * SingleByteWeight)
			ElseIf (bytCode(i) >= &H0) And (bytCode(i) <= &H1F) Or (bytCode(i) = &H7F) Then     'SINGLE CONTROL
				nSum = nSum + (1 * SingleByteWeight)
			End If
		Next i

		'■文字コード判定
		JudgeEUC = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

	'役割:UNICODEかを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeUNI(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i As Long
		Dim nSum As Long
		Dim nLast As Long

		'■解析部分
		nLast = 999
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		' Reads the sample as two-byte units and classifies each by its second byte only.
		For i = 0 To nLast
			'１）FFFE
			If fixFlag = True Then
				' With fixFlag, an FF FE byte order mark at any position returns JUDGEFIX at once.
				If bytCode(i) = &HFF Then
					If i <= UBound(bytCode) - 1 Then
						If bytCode(i + 1) = &HFE Then
							JudgeUNI = JUDGEFIX
							Exit Function
						End If
					End If
				End If
			End If
			If i <= UBound(bytCode) - 1 Then
				'２）第２バイト
				If bytCode(i + 1) = 0 Then
					nSum = nSum + (2 * Multi_ByteWeight)
				ElseIf bytCode(i + 1) >= &H1 And bytCode(i + 1) <= &H33 Then
					nSum = nSum + (2 * Multi_ByteWeight)
				ElseIf bytCode(i + 1) >= &H34 And bytCode(i + 1) <= &H4D Then
					' This range and the other zeroing ranges reset the score to 0 and stop the
					' scan, so one such unit makes the result 0 whatever scored before it.
					nSum = 0
					Exit For
				ElseIf bytCode(i + 1) >= &H4E And bytCode(i + 1) <= &H9F Then
					nSum = nSum + (2 * Multi_ByteWeight)
				ElseIf bytCode(i + 1) >= &HA0 And bytCode(i + 1) <= &HAB Then
					nSum = 0
					Exit For
				ElseIf bytCode(i + 1) >= &HAC And bytCode(i + 1) <= &HD7 Then
					nSum = 0
					Exit For
				ElseIf bytCode(i + 1) >= &HD8 And bytCode(i + 1) <= &HDF Then
					nSum = nSum + (2 * Multi_ByteWeight)
				ElseIf bytCode(i + 1) >= &HE0 And bytCode(i + 1) <= &HF7 Then
					nSum = 0
					Exit For
				ElseIf bytCode(i + 1) >= &HF8 And bytCode(i + 1) <= &HFF Then
					nSum = nSum + (2 * Multi_ByteWeight)
				End If
				' Steps past the second byte so the next pass starts on the next unit; a final
				' lone byte is not scored.
				i = i + 1

			End If
		Next i

		'■文字コード判定
		JudgeUNI = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

	'役割:UTF7かを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeUTF7(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i, j As Long
		Dim nSum As Long
		Dim EncodeCode As String
		' Base64 alphabet; InStr is 1-based, so InStr - 1 gives a character's 6-bit value.
		EncodeCode = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/"

		Dim bStartCode As Boolean
		Dim nLast As Long

		'■解析部分
		nLast = 999
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		j = 0

		' For the current run, these track whole bytes decoded, leftover bits, and a mask covering
		' those bits.
		Dim StartCode, LHCount, LHCode As Long

		For i = 0 To nLast
			'１）第1バイト目
			If bytCode(i) = 43 And bStartCode = False Then      '&H2B "+"

				' A '+' opens a shifted run; j counts the '+' plus the base64 characters read
				' after it.
				j = 1
				bStartCode = True
			ElseIf bytCode(i) = 45 Then     '&H2D "-"

				' A '-' either closes a run or stands alone. Alone it scores 1, and right after
				' '+' it scores 4. After three or more base64 characters it scores (j+1)*2, but
				' only if the last character's leftover bits are zero.
				If j <= 0 Then
					j = j + 1
					nSum = nSum + (j * SingleByteWeight)
				ElseIf j = 1 Then
					j = j + 1
					nSum = nSum + (j * Multi_ByteWeight)
				ElseIf (j >= 4) And (LHCount < 6) Then

					' Example "+AAA-": 18 bits leave LHCount 2 and LHCode 3. 'A' has value 0 and 0
					' And 3 is 0, so j becomes 5 and the run adds 10.
					If (InStr(EncodeCode, Chr(bytCode(i - 1))) - 1 And LHCode) = 0 Then
						j = j + 1
						nSum = nSum + (j * Multi_ByteWeight)
					End If
				End If

				' Every '-' ends any run, whether it scored or not.
				j = 0
				bStartCode = False
			Else
				If bStartCode = True Then
					If InStr(EncodeCode, Chr(bytCode(i))) > 0 Then
						StartCode = Int(j * 6 / 8)
						LHCount = j * 6 - StartCode * 8
						LHCode = (2 ^ LHCount) - 1
						j = j + 1
					Else
						' A byte outside the alphabet ends the run unscored, and the base64
						' characters before it have added nothing.
						j = 0
						bStartCode = False
					End If
				Else
					' Outside a run, ASCII and control bytes score 1; bytes 80–FF score nothing.
					If (bytCode(i) >= &H20) And (bytCode(i) <= &H7E) Then
						nSum = nSum + (1 * SingleByteWeight)
					ElseIf (bytCode(i) >= &H0) And (bytCode(i) <= &H1F) Or (bytCode(i) = &H7F) Then
						nSum = nSum + (1 * SingleByteWeight)
					End If
				End If
			End If
		Next i

		JudgeUTF7 = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

	'役割:UTF8かを判定
	'返値:0～ 適合度
	'機能  :文字コード判定を行う
	'作成日:2001/01/13
	'備考  :
	Private Function JudgeUTF8(ByRef bytCode() As Byte, Optional ByVal fixFlag As Boolean = False) As Integer
		Dim i As Long
		Dim nSum As Long
		Dim nLast As Long

		'■解析部分
		nLast = 999
		If nLast > UBound(bytCode) Then nLast = UBound(bytCode)
		' Lead bytes are tested by masks from widest to narrowest, because a byte passing a wider
		' mask also passes every narrower one. FC–FF start 6-byte forms, F8–FB 5-byte, F0–F7
		' 4-byte, E0–EF 3-byte and C0–DF 2-byte, each needing its remaining bytes in 80–BF.
		For i = 0 To nLast
			'１）EFBBBF
			If fixFlag = True Then
				' With fixFlag, an EF BB BF byte order mark anywhere in the sample returns
				' JUDGEFIX.
				If bytCode(i) = 239 Then        '&HEF
					If i <= UBound(bytCode) - 2 Then
						If bytCode(i + 1) = 187 And bytCode(i + 2) = 191 Then       '&HBB And &HBF
							JudgeUTF8 = JUDGEFIX
							Exit Function
						End If
					End If
				End If
			End If
			'２）アルファベット

			If (bytCode(i) And 252) = 252 Then      '&HFC
				If i <= UBound(bytCode) - 5 Then
					If (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HBF) And
					   (bytCode(i + 2) >= &H80 And bytCode(i + 2) <= &HBF) And
					   (bytCode(i + 3) >= &H80 And bytCode(i + 3) <= &HBF) And
					   (bytCode(i + 4) >= &H80 And bytCode(i + 4) <= &HBF) And
					   (bytCode(i + 5) >= &H80 And bytCode(i + 5) <= &HBF) Then
						nSum = nSum + (6 * Multi_ByteWeight)
						i = i + 5
					End If
				End If
			ElseIf (bytCode(i) And 248) = 248 Then      '&HF8
				If i <= UBound(bytCode) - 4 Then
					If (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HBF) And
					   (bytCode(i + 2) >= &H80 And bytCode(i + 2) <= &HBF) And
					   (bytCode(i + 3) >= &H80 And bytCode(i + 3) <= &HBF) And
					   (bytCode(i + 4) >= &H80 And bytCode(i + 4) <= &HBF) Then
						nSum = nSum + (5 * Multi_ByteWeight)
						i = i + 4
					End If
				End If
			ElseIf (bytCode(i) And 240) = 240 Then      '&HF0
				If i <= UBound(bytCode) - 3 Then
					If (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HBF) And
					   (bytCode(i + 2) >= &H80 And bytCode(i + 2) <= &HBF) And
					   (bytCode(i + 3) >= &H80 And bytCode(i + 3) <= &HBF) Then
						nSum = nSum + (4 * Multi_ByteWeight)
						i = i + 3
					End If
				End If
			ElseIf (bytCode(i) And 224) = 224 Then      '&HE0
				If i <= UBound(bytCode) - 2 Then
					If (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HBF) And
					   (bytCode(i + 2) >= &H80 And bytCode(i + 2) <= &HBF) Then
						' Example E3 81 82: only the mask 224 matches E3, and both followers lie
						' in 80–BF, so 6 points are added and i skips two bytes.
						nSum = nSum + (3 * Multi_ByteWeight)
						i = i + 2
					End If
				End If
			ElseIf (bytCode(i) And 192) = 192 Then      '&HC0
				'２）第２バイト
				If i <= UBound(bytCode) - 1 Then
					If (bytCode(i + 1) >= &H80 And bytCode(i + 1) <= &HBF) Then
						nSum = nSum + (2 * Multi_ByteWeight)
						i = i + 1
					End If
				End If
			ElseIf (bytCode(i) >= &H20) And (bytCode(i) <= &H7E) Then       '&H20-7E
				' A bare byte in 80–BF, or a lead whose followers fail, scores nothing.
				nSum = nSum + (1 * SingleByteWeight)
			ElseIf (bytCode(i) >= &H0) And (bytCode(i) <= &H1F) Or (bytCode(i) = &H7F) Then     '&H7F
				nSum = nSum + (1 * SingleByteWeight)

			End If
		Next i

		'■文字コード判定
		JudgeUTF8 = CInt(nSum * 100 / ((nLast + 1) * 2))

	End Function

End Module
