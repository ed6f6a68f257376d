' Shared helpers used across the program: shrinking images under a byte limit, parsing size
' strings such as "2M", treating separator-delimited strings as sets, handling names that carry a
' numeric version suffix, running shell commands, and small string, XML and file conversions. The
' set helpers wrap both the list and the item in the separator so that only whole items match, and
' most list tests here go through ItemExists. CompressImage relies on GetLimitFileSize for its
' threshold and on GetEncoder for JPEG quality control. Option Compare Text makes every = and
' Select Case string comparison in the class case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Xml
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices

Namespace ObtaTor
#Region "ObtaTorForms"

Public Class PubFunc

	Public Const cstSplitChar As String = "##@+__+@##"

	''' <summary>
	''' Matched by ordinal substring search against the last four characters of a name, so only a
	''' dot plus a three-letter extension is recognized; listing both cases makes that search
	''' case-insensitive.
	''' </summary>
	Public Const cstProFileTypeExts As String = ".prt|.asm|.drw|.frm|.lay|.sec|.dgm|.rep|.mrk|.igs|.des|.stl|.wrl|.set|.vda|.stp|.stl|.obj|.PRT|.ASM|.DRW|.FRM|.LAY|.SEC|.DGM|.REP|.MRK|.IGS|.DES|.STL|.WRL|.SET|.VDA|.STP|.STL|.OBJ"
	''' <summary>
	''' Tested with ItemExists using "|" as the separator, so a lookup such as ".jpg" must include
	''' the dot.
	''' </summary>
	Public Const cstImageFileTypeExts As String = ".png|.jpg|.jpeg|.bmp|.gif|.tiff|.tga|.exif|.fpx|.ico"


	''' <summary>
	''' Writes a copy of sourcePath to targetPath that is no larger than fileSizeLimit (for example
	''' "500K"). It first narrows the width toward dftWidth and stops at the first JPEG that fits.
	''' If none fits, it lowers the JPEG quality from 80. It returns False, without writing
	''' targetPath, only when even quality 1 is still too large.
	''' </summary>
	Public Shared Function CompressImage(ByVal sourcePath As String, ByVal targetPath As String, ByVal fileSizeLimit As String, Optional ByVal dftWidth As Integer = 1080) As Boolean
		Dim limitFileSize As Double = GetLimitFileSize(fileSizeLimit)
		' A zero limit means no limit. GetLimitFileSize also returns zero for an unrecognized unit
		' letter.
		If limitFileSize = 0 Then
			' The copy is skipped when both paths resolve to the same file, compared
			' case-insensitively.
			If String.Compare(Path.GetFullPath(sourcePath), Path.GetFullPath(targetPath), True) <> 0 Then
				File.Copy(sourcePath, targetPath, True)
			End If
			Return True
		End If
		Dim sourceStream As New FileStream(sourcePath, FileMode.Open, FileAccess.Read)
		Dim fileSize As Long = sourceStream.Length
		If fileSize < limitFileSize Then
			sourceStream.Close()
			If String.Compare(Path.GetFullPath(sourcePath), Path.GetFullPath(targetPath), True) <> 0 Then
				File.Copy(sourcePath, targetPath, True)
			End If
			Return True
		End If
		sourceStream.Dispose()
		sourceStream.Close()
		' GDI+ keeps sourcePath locked until imgSrc is disposed, which is why each exit path
		' disposes it before writing targetPath.
		Dim imgSrc As System.Drawing.Bitmap = Image.FromFile(sourcePath)
		Dim msTarget As New MemoryStream

		Dim h As Integer

		Dim w As Integer = imgSrc.Width
		h = imgSrc.Height
		' Height-to-width ratio, used to keep the aspect ratio; a 3000x2000 image gives about
		' 0.6667.
		Dim radio As Single = h * (1.0F) / w
		While w > dftWidth
			' Each pass cuts the width by 20% but never below dftWidth. For a width of 3000 and
			' 1080 the widths are 2400, 1920, 1536, 1229 and 1080, after which the loop ends.
			' Images already no wider than dftWidth skip the loop entirely.
			w = Math.Max(CInt(w * 0.8), dftWidth)
			h = w * radio
			Dim g As Graphics
			Dim bitmap As System.Drawing.Image = New Bitmap(w, h)
			g = Graphics.FromImage(bitmap)
			g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
			g.DrawImage(imgSrc, 0, 0, w, h)
			g.Flush()
			' Clearing the stream keeps only the latest attempt. When the loop ends, msTarget
			' holds the JPEG at dftWidth, which is reused below.
			msTarget.SetLength(0)
			bitmap.Save(msTarget, System.Drawing.Imaging.ImageFormat.Jpeg)
			g.Dispose()
			bitmap.Dispose()
			' This attempt uses the encoder's default quality; the quality loop below only runs
			' when no width fits.
			If msTarget.Length < limitFileSize Then
				imgSrc.Dispose()
				sourceStream = New FileStream(targetPath, FileMode.Create)
				msTarget.WriteTo(sourceStream)
				msTarget.Close()
				sourceStream.Close()
				Return True
			End If
		End While
		Dim imageScaled As System.IO.MemoryStream = Nothing
		' Quality reduction starts from the last scaled JPEG rather than the full-size original.
		' The backing stream must stay open while the image loaded from it is in use, so it is
		' disposed only after imgSrc.
		If imgSrc.Width <> w Then
			imgSrc.Dispose()
			imageScaled = New MemoryStream
			msTarget.WriteTo(imageScaled)
			imageScaled.Position = 0
			imgSrc = Image.FromStream(imageScaled)
		End If
		Dim jgEncoder As System.Drawing.Imaging.ImageCodecInfo = GetEncoder(System.Drawing.Imaging.ImageFormat.Jpeg)
		Dim qualityEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
		Dim myEncoderParameters As New System.Drawing.Imaging.EncoderParameters(1)
		Dim qualityVal As Long = 80
		' fileSize still holds the original length here, so the loop runs at least once.
		' Floor(q*0.8) gives the qualities 80, 64, 51, 40, 32, 25, 20, 16, 12, 9, 7, 5, 4, 3, 2
		' and 1, so there are at most sixteen encodes.
		While fileSize > limitFileSize
			Dim myEncoderParameter As New System.Drawing.Imaging.EncoderParameter(qualityEncoder, qualityVal)
			myEncoderParameters.Param(0) = myEncoderParameter
			msTarget.SetLength(0)
			imgSrc.Save(msTarget, jgEncoder, myEncoderParameters)
			fileSize = msTarget.Length
			' The exit test comes after the encode, so quality 1 is still tried once.
			If qualityVal <= 1 Then
				Exit While
			End If
			qualityVal = Math.Floor(qualityVal * 0.8)
		End While
		imgSrc.Dispose()
		If imageScaled IsNot Nothing Then
			imageScaled.Dispose()
		End If
		' An encoding whose size exactly equals the limit counts as fitting.
		If fileSize > limitFileSize Then
			msTarget.Dispose()
			Return False
		Else
			sourceStream = New FileStream(targetPath, FileMode.Create)
			msTarget.WriteTo(sourceStream)
			msTarget.Close()
			sourceStream.Close()
			msTarget.Dispose()
			Return True
		End If
	End Function

	''' <summary>
	''' Scans the installed GDI+ codecs for one whose FormatID matches the format's Guid, and
	''' returns Nothing when there is none.
	''' </summary>
	Public Shared Function GetEncoder(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
		Dim codecs As System.Drawing.Imaging.ImageCodecInfo() = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
		Dim codec As System.Drawing.Imaging.ImageCodecInfo
		For Each codec In codecs
			If codec.FormatID = format.Guid Then
				Return codec
			End If
		Next codec
		Return Nothing
	End Function

	''' <summary>
	''' The last character is the unit and the rest is the number, so "1.5M" becomes 1.5*1048576 =
	''' 1572864. Option Compare Text lets "k" match "K". An unknown unit yields 0. A value of "K"
	''' alone leaves an empty number, which Double.Parse rejects with an exception.
	''' </summary>
	Public Shared Function GetLimitFileSize(ByVal fileSizeLimit As String) As Double
		Dim unit As String = fileSizeLimit.Substring(fileSizeLimit.Length - 1)

		Dim squence As String = fileSizeLimit.Substring(0, fileSizeLimit.Length - 1)
		Dim size As Double = Double.Parse(squence)
		Dim res As Double = 0
		Select Case unit
			Case "B"
				res = size
			Case "K"
				res = size * 1024
			Case "M"
				res = size * 1024 * 1024
			Case "G"
				res = size * 1024 * 1024 * 1024
			Case "T"
				res = size * 1024 * 1024 * 1024 * 1024
		End Select

		Return res
	End Function

	''' <summary>
	''' The Boolean result is returned boxed as Object.
	''' </summary>
	Public Shared Function IsSocketError(ByVal errNumber As Integer) As Object
		'10061 对方拒绝连接
		'10060 超时
		'10054 一个现有的连接被远程主机强行关闭
		'10051 不能抵达目的网络
		'294 An internal security error has occurred.
		If errNumber = 10061 OrElse errNumber = 10060 OrElse errNumber = 10054 OrElse errNumber = 10051 OrElse errNumber = 294 Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' After the exact, case-insensitive list check, the regex also rejects any extension that
	''' merely begins with a listed one. For example, "report.csv" is rejected because "csv" starts
	''' with "cs", and "page.html5" is rejected as well. A name with no extension returns False.
	''' </summary>
	Public Shared Function IsForbiddonUploadFile(ByVal fileName As String) As Boolean
		Dim fileExt As String = Path.GetExtension(fileName).Trim()
		If String.IsNullOrEmpty(fileExt) Then
			Return False
		End If
		If (fileExt.StartsWith(".")) Then
			fileExt = fileExt.Substring(1)
		End If
		If Not String.IsNullOrEmpty(fileExt) AndAlso PubFunc.ItemExists(fileExt.ToLower(), "asp|aspx|ashx|asmx|cs|vb|vbs|js|jsp|php|htm|html|css|pl|py|shtml|sh|cgi", "|") Then
			Return True
		End If
		Dim strPattern As String = "^(asp|aspx|ashx|asmx|cs|vb|vbs|js|jsp|php|htm|html|css|pl|py|shtml|sh|cgi)"
		Dim mtch As Match = Regex.Match(fileExt, strPattern, RegexOptions.IgnoreCase)
		If (mtch.Success) Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Text that is not a whole number in Integer range, such as "12.5", yields 0 because TryParse
	''' leaves res at 0 on failure.
	''' </summary>
	Public Shared Function Str2Int(ByVal v As String) As Integer
		If String.IsNullOrEmpty(v) Then
			Return 0
		End If
		Dim res As Integer = 0
		Integer.TryParse(v, res)
		Return res
	End Function

	''' <summary>
	''' Runs command in a hidden cmd.exe by writing it and then "exit" to standard input, and
	''' returns without waiting. The asynchronous reads have no handlers, so output is drained and
	''' discarded, which keeps the child from blocking on full pipes. The Exited handler disposes
	''' the Process object.
	''' </summary>
	Public Shared Sub RunCommand(ByVal command As String)
		Dim p As New Process()
		p.StartInfo.FileName = "cmd.exe"
		p.StartInfo.UseShellExecute = False
		p.StartInfo.RedirectStandardInput = True
		p.StartInfo.RedirectStandardOutput = True
		p.StartInfo.RedirectStandardError = True
		p.StartInfo.CreateNoWindow = True
		p.EnableRaisingEvents = True
		AddHandler p.Exited, Sub(sender As Object, e As EventArgs) DirectCast(sender, Process).Dispose()
		p.Start()
		p.BeginOutputReadLine()
		p.BeginErrorReadLine()

		p.StandardInput.WriteLine(command)
		p.StandardInput.WriteLine("exit")
		p.StandardInput.Close()
	End Sub

	''' <summary>
	''' The "runas" verb asks Windows for elevation and works only with UseShellExecute set to True.
	''' /C closes the shell when the command ends. The call blocks until the command finishes, and
	''' Process.Start throws if the elevation prompt is declined.
	''' </summary>
	Public Shared Sub RunCommandAdm(ByVal command As String)
		Dim startInfo As New ProcessStartInfo()
		startInfo.FileName = "cmd.exe"
		startInfo.Arguments = "/C """ & command & """"
		startInfo.Verb = "runas"
		startInfo.UseShellExecute = True
		startInfo.CreateNoWindow = True
		Process.Start(startInfo).WaitForExit()

	End Sub

	Public Shared Function HasSpecialChar(ByVal s As String) As Boolean
		Dim specCharList() As Char = {","c, "!"c, "@"c, "#"c, "$"c, "%"c, "^"c, "&"c, "*"c, "|"c, "?"c}
		Return s.IndexOfAny(specCharList) >= 0
	End Function

	''' <summary>
	''' Repeats a value n times with separators, so ("?", 3) gives "?,?,?"; an n of zero or less
	''' gives "".
	''' </summary>
	Public Shared Function CharList(ByVal [char] As String, ByVal n As Integer, Optional ByVal spliter As String = ",") As String
		Dim res As String = ""
		For i As Integer = 1 To n
			If i = 1 Then
				res = [char]
			Else
				res += spliter & [char]
			End If
		Next
		Return res
	End Function

	''' <summary>
	''' Updates the ByRef itemList and also returns it. A duplicate is detected case-insensitively
	''' through ItemExists, so appending "B" to "a,b" leaves the list unchanged unless
	''' ignoreChkRepeat is set.
	''' </summary>
	Public Shared Function AppItemToList(ByVal itemName As String, ByRef itemList As String, Optional ByVal splitChar As String = ",", Optional ByVal ignoreChkRepeat As Boolean = False) As String
		If String.IsNullOrEmpty(itemName) Then Return itemList

		If String.IsNullOrEmpty(itemList) Then
			itemList = itemName
		Else
			Dim bAppand As Boolean = True
			If Not ignoreChkRepeat Then
				bAppand = Not ItemExists(itemName, itemList, splitChar)
			End If

			If bAppand Then
				itemList += splitChar + itemName
			End If
		End If
		Return itemList
	End Function

	''' <summary>
	''' Wrapping both sides in the separator forces whole-item matches. For example, ",cab,x," does
	''' not contain ",ab,", so "ab" is not found in "cab,x". The comparison ignores case.
	''' </summary>
	Public Shared Function ItemExists(ByVal itemName As String,
									  ByVal itemList As String,
									  Optional ByVal splitChar As String = ",") As Boolean
		If String.IsNullOrEmpty(itemList) Then Return False
		Return (splitChar + itemList + splitChar).IndexOf(splitChar + itemName + splitChar, StringComparison.OrdinalIgnoreCase) >= 0
	End Function

	'
	' 集合运算之 Set1 - Set2
	' 两个集合的差集
	Public Shared Function SetMinus(ByVal set1 As String, ByVal set2 As String, Optional ByVal splitChar As String = ",") As String
		' Empty entries of set1 are dropped, and each remaining item is kept when it is not a
		' whole item of set2 (compared as text, ignoring case). For example, "a,b,c" minus "B"
		' gives "a,c". Duplicates inside set1 survive. Any error, such as a Nothing set1, jumps to
		' L0 and returns "".
		Dim setMinusRes, item As String, sArr() As String, iMax As Integer, i As Integer
		SetMinus = ""
		On Error GoTo L0
		setMinusRes = ""
		set2 = splitChar & set2 & splitChar
		Dim strarr() As String = {splitChar}
		sArr = set1.Split(strarr, StringSplitOptions.RemoveEmptyEntries)
		iMax = UBound(sArr)
		For i = 0 To iMax
			'element not belong to set2 ,Set2 不再检查的范围内
			item = splitChar & sArr(i) & splitChar
			If InStr(1, set2, item, CompareMethod.Text) = 0 Then
				If setMinusRes = "" Then
					setMinusRes = sArr(i)
				Else
					setMinusRes = setMinusRes & splitChar & sArr(i)
				End If
			End If
		Next
		Return setMinusRes
L0:
		Return ""
	End Function

	''' <summary>
	''' This comparison is case-sensitive, unlike ItemExists. Every non-adjacent occurrence is
	''' replaced by a single separator and then the wrapper separators are cut away. For example,
	''' "x,a,y,a" without "a" gives "x,y", and removing the only item gives "".
	''' </summary>
	Public Shared Function RemoveItemFromList(ByVal itemName As String, ByRef itemList As String, Optional ByVal splitChar As String = ",") As String
		If String.IsNullOrEmpty(itemList) Then Return itemList
		Dim resStr As String = splitChar + itemList + splitChar
		Dim keyStr As String = splitChar + itemName + splitChar
		Dim idxPos As Integer = resStr.IndexOf(keyStr)
		If idxPos < 0 Then
		Else
			resStr = resStr.Replace(keyStr, splitChar)
			If (resStr = splitChar) Then
				itemList = ""
			Else
				itemList = resStr.Substring(splitChar.Length, resStr.Length - 2 * splitChar.Length)
			End If
		End If
		Return itemList
	End Function

	''' <summary>
	''' Each piece of set2, including empty pieces, is looked up in set1 with the case-insensitive
	''' ItemExists.
	''' </summary>
	Public Shared Function SetsHasIntersection(ByVal set1 As String, ByVal set2 As String, Optional ByVal splitChar As String = ",") As Boolean
		If String.IsNullOrEmpty(set1) OrElse String.IsNullOrEmpty(set2) Then
			Return False
		End If
		Dim set2Items() As String = Split(set2, splitChar)
		For i As Integer = 0 To set2Items.Length - 1
			If ItemExists(set2Items(i), set1, splitChar) Then
				Return True
			End If
		Next
		Return False
	End Function
	'
	' 清除字符串中的特殊字符,空格,换行符等
	'
	Public Shared Function ClearSpecChar(ByVal s As String) As String
		' VB Trim removes only leading and trailing spaces; the line breaks below are removed
		' wherever they occur.
		s = Trim(s)
		s = Replace(s, Chr(10), "")
		s = Replace(s, Chr(13), "")
		s = Replace(s, vbCrLf, "")
		Return s
	End Function

	''' <summary>
	''' s must be non-empty, because its last character is read directly.
	''' </summary>
	Public Shared Sub AppendPathSplitChar(ByRef s As String, Optional ByVal splitChar As String = "\")
		If s(s.Length - 1) <> splitChar Then s += splitChar
	End Sub

	''' <summary>
	''' KB are carried into MB before MB are carried into GB, so a carry can reach GB. For example,
	''' (0, 1, 2500) becomes m=3 and b=452, which gives "3M 452KB".
	''' </summary>
	Public Shared Function GetFileSizeSpec(ByVal g As Integer, ByVal m As Integer, ByVal b As Integer) As String
		AbsByte(m, b)
		AbsByte(g, m)
		Dim res As String = ""
		If g > 0 Then res &= g.ToString() & "G "
		If m > 0 Then res &= m.ToString() & "M "
		If b > 0 Then res &= b.ToString() & "KB"
		If String.IsNullOrEmpty(res) Then res = "0 KB"
		Return res
	End Function
	''' <summary>
	''' Moves whole multiples of 1024 from c into b and leaves the remainder in c.
	''' </summary>
	Private Shared Sub AbsByte(ByRef b As Integer, ByRef c As Integer)
		b += c \ 1024
		c = c Mod 1024
	End Sub
	''' <summary>
	''' Returns the text after the last dot, so "a.b.jpg" gives "jpg". A dot at position 0
	''' (".gitignore") or at the very end gives "".
	''' </summary>
	Public Shared Function GetFileExtend(ByVal fileName As String) As String
		Dim s As String = ""
		Dim idx As Integer = fileName.LastIndexOf(".")
		If idx > 0 AndAlso idx <= fileName.Length - 1 Then
			s = fileName.Substring(idx + 1)
		End If
		Return s
	End Function

	Public Shared Function FileIsImage(ByVal fileName As String) As Boolean
		Dim fileExt As String = GetFileExtend(fileName)
		If fileExt = "" Then
			Return False
		End If
		Return ItemExists("." & fileExt.ToLower(), cstImageFileTypeExts, "|")
	End Function

	''' <summary>
	''' Only backslash is treated as a separator. A path with no backslash, or one ending in a
	''' backslash, returns "".
	''' </summary>
	Public Shared Function GetFileName(ByVal filePath As String) As String
		Dim idx As Integer = filePath.LastIndexOf("\")

		If idx >= 0 AndAlso idx < filePath.Length - 1 Then
			Return filePath.Substring(idx + 1)
		End If
		Return ""
	End Function

	Public Shared Function RealFileName(ByVal caxDocType As Integer, ByVal path As String, ByVal fileName As String) As String
		Select Case caxDocType
			Case 2 '会保持版本号,会采取避免重名的跳版本号
				Return ProRealFileName(path, fileName)
			Case Else
				Return fileName
		End Select
	End Function

	''' <summary>
	''' Finds the highest numeric version already stored in path for this name. For example, with
	''' part.prt.3 and part.prt.7 in the folder, "part.prt.2" becomes prefix "part.prt" and returns
	''' "part.prt.7". fileName needs at least four characters, and path is expected without a
	''' trailing backslash because one is inserted below. A directory error returns fileName
	''' unchanged.
	''' </summary>
	Private Shared Function ProRealFileName(ByVal path As String, ByVal fileName As String) As String
		Dim version As Integer = 0
		Dim res As String
		Dim verstr As String = ""
		Dim prefix As String = ""
		Dim targetPath As String = ""

		If PubFunc.cstProFileTypeExts.Contains(fileName.Substring(fileName.Length - 4, 4)) Then
			prefix = fileName
		Else
			If (fileName.Contains(".")) Then
				prefix = fileName.Substring(0, fileName.LastIndexOf("."))
			End If
		End If
		targetPath = path.ToLower & "\" & prefix.ToLower

		Dim fname As String
		Try
			For Each fname In System.IO.Directory.GetFiles(path)
				If fname.Length >= targetPath.Length Then
					If (fname.ToLower().Substring(0, targetPath.Length) = targetPath) Then
						If (fname.ToLower() = targetPath) Then
							version = Math.Max(version, 0)
						Else
							' The character skipped after the prefix is the dot before the
							' version; a suffix that is not numeric, such as ".bak", is ignored.
							verstr = fname.ToLower().Substring(targetPath.Length + 1)
							If IsNumeric(verstr) Then
								version = IIf(version < CInt(verstr), CInt(verstr), version)
							End If
						End If
					End If
				End If
			Next

			If version = 0 Then
				res = prefix
			Else
				res = prefix & "." & CStr(version)
			End If
		Catch ex As Exception
			Return fileName
		End Try
		Return res
	End Function

	''' <summary>
	''' For type 2, the names are uppercased and the numeric version suffix is stripped first, so
	''' "part.prt.3" matches "PART.PRT.5". Other types compare the full names, ignoring case.
	''' </summary>
	Public Shared Function CaxFileComp(ByVal caxDocType As Integer, ByVal file1 As String, ByVal file2 As String) As Boolean
		Select Case caxDocType
			Case 2
				Return ProFileComp(file1.ToUpper(), file2.ToUpper())
			Case Else
				Return String.Compare(file1.ToUpper(), file2.ToUpper()) = 0
		End Select
	End Function

	Private Shared Function ProFileComp(ByVal file1 As String, ByVal file2 As String) As Boolean
		Return ProFileNameNoVer(file1) = ProFileNameNoVer(file2)
	End Function

	''' <summary>
	''' "part.prt.12" becomes "part.prt". Names shorter than five characters, names ending in a
	''' listed extension, and names whose last dotted part is not numeric (such as "notes.txt") are
	''' returned unchanged. The length check keeps the four-character Substring in range.
	''' </summary>
	Public Shared Function ProFileNameNoVer(ByVal fileName As String) As String
		If Not fileName.Contains(".") Then
			Return fileName
		End If

		If fileName.Length < 5 Then
			Return fileName
		End If

		If PubFunc.cstProFileTypeExts.Contains(fileName.Substring(fileName.Length - 4, 4)) Then
			Return fileName
		End If

		If Not IsNumeric(fileName.Substring(fileName.LastIndexOf(".") + 1)) Then
			Return fileName
		End If

		Return fileName.Substring(0, fileName.LastIndexOf("."))
	End Function

	''' <summary>
	''' In VB, \ binds tighter than Mod, so sizeM is whole MB modulo 1024. KB are rounded up. For
	''' example, 1572865 bytes gives 0, 1 and 513. On any failure, such as a missing file, all three
	''' outputs are zero and the result is False.
	''' </summary>
	Public Shared Function GetFileSpace(ByVal filePath As String, ByRef sizeG As Long, ByRef sizeM As Long, ByRef sizeKB As Long) As Boolean
		Dim res As Boolean = False
		Try
			Dim fi As New System.IO.FileInfo(filePath)
			sizeG = fi.Length \ 1073741824
			sizeM = fi.Length \ 1048576 Mod 1024
			sizeKB = CLng(Math.Ceiling(fi.Length / 1024) Mod 1024)
			res = True
		Catch ex As Exception
			sizeG = 0
			sizeM = 0
			sizeKB = 0
			res = False
		End Try
		Return res
	End Function

	'随机的名字
	Public Shared Function GetRandDocCheckOut() As String
		' The value is a timestamp to the second followed by the millisecond without zero padding,
		' so two calls within the same millisecond return the same text.
		Dim nowTime As Date = Date.Now()
		Return Format(nowTime, "yyyyMMddHHmmss") & CStr(nowTime.Millisecond)
	End Function

	''' <summary>
	''' FinalReleaseComObject drops the runtime callable wrapper's count to zero, and the ByRef
	''' parameter clears the caller's variable. A non-COM object makes the call throw.
	''' </summary>
	Public Shared Sub ReleaseComObject(ByRef obj As Object)
		If obj Is Nothing Then Exit Sub
		Marshal.FinalReleaseComObject(obj)
		obj = Nothing
	End Sub
	Public Shared Sub MergeSet(ByRef set1 As String, ByVal set2 As String, Optional ByVal splitChar As String = ",")
		'算法一 set1 直接逐一加入 set2 各个元素
		If set2 = "" Then Exit Sub
		' "*" stands for the whole set and absorbs anything merged with it. In VB, Nothing equals
		' "", so a Nothing set2 leaves set1 alone and a Nothing set1 takes set2 whole.
		If set1 = "*" OrElse set2 = "*" Then
			set1 = "*"
			Exit Sub
		End If
		If set1 = "" Then
			set1 = set2
			Exit Sub
		End If
		' Each item is trimmed and appended only when it is missing, ignoring case, so "a,b"
		' merged with "B, c" gives "a,b,c".
		Dim sArr() As String = Split(set2, splitChar)
		For i As Integer = 0 To UBound(sArr)
			AppItemToList(Trim(sArr(i)), set1, splitChar) '考虑到set2集合重复元素而set1中不重复
		Next
	End Sub

	Public Shared Function Instead(ByVal str As String, ByVal k As Integer) As String
		'k = 1 仅转换单引号
		'k = 2 仅转换双引号
		'k = 其他值 单双双引号均转换.
		If String.IsNullOrEmpty(str) Then
			Return ""
		End If
		Dim source As String
		Dim trimmed As String
		source = str
		trimmed = RTrim(source)
		' Each quote is doubled, so O'Neil becomes O''Neil when k is 1 or any value other than 2.
		If k = 1 Then
			source = Replace(source, "'", "''")
		ElseIf k = 2 Then
			source = Replace(source, Chr(34), Chr(34) & Chr(34))
		Else
			source = Replace(source, "'", "''")
			source = Replace(source, Chr(34), Chr(34) & Chr(34))
		End If

		Instead = source
	End Function

	''' <summary>
	''' Math.Round uses banker's rounding, and the extra step still gives a true ceiling. For
	''' example, 2.5 rounds to 2, which is below 2.5, so the result is 3. Likewise -2.5 rounds to
	''' -2, which is not below it, so the result is -2. Non-numeric input gives 0.
	''' </summary>
	Public Shared Function Ceiling(ByVal n As Object) As Integer
		If IsNumeric(n) Then
			Dim x As Double = CDbl(n)
			Ceiling = IIf(Math.Round(x) >= x, Math.Round(x), Math.Round(x) + 1)
		Else
			Ceiling = 0
		End If
	End Function

	''' <summary>
	''' Unlike ItemExists, this match is exact and case-sensitive, and it returns the zero-based
	''' position; "b" in "a,b,c" gives 1.
	''' </summary>
	Public Shared Function ItemExistsIndex(ByVal itemName As String, ByVal itemList As String, Optional ByVal splitChar As Char = ","c) As Integer
		If String.IsNullOrEmpty(itemList) Then Return -1
		Dim items As String() = itemList.Split(splitChar)
		For i As Integer = 0 To items.Length - 1
			If itemName.Equals(items(i)) Then
				Return i
			End If
		Next
		Return -1
	End Function

	''' <summary>
	''' GetAttribute returns "" for a missing attribute, so presence is checked first to tell a
	''' missing attribute (dftValue) from an empty one.
	''' </summary>
	Public Shared Function getNodeAttr(ByVal node As XmlElement,
									   ByVal attrName As String,
									   ByVal dftValue As String) As String
		Dim res As String = dftValue
		If node.Attributes.GetNamedItem(attrName) IsNot Nothing Then
			res = node.GetAttribute(attrName)
		End If
		Return res
	End Function

	''' <summary>
	''' ignoreChar is a comma-separated list of text to strip from v, where CHAR(10) stands for a
	''' line feed and CHAR(32) for a space. For example, "CHAR(32),-" turns "12 - 34" into "1234". A
	''' comma cannot itself be listed, and v becomes a String once anything is processed.
	''' </summary>
	Public Shared Sub IgnoreChar(ByVal ignoreChar As String, ByRef v As Object)
		If String.IsNullOrEmpty(ignoreChar) Then Exit Sub
		If v Is Nothing Then Exit Sub
		If String.IsNullOrEmpty(v.ToString()) Then Exit Sub

		For Each c As String In ignoreChar.Split(","c)
			If c.ToUpper() = "CHAR(10)" Then
				v = v.ToString().Replace(vbLf, "")
			Else
				If c.ToUpper() = "CHAR(32)" Then
					v = v.ToString().Replace(" ", "")
				Else
					v = v.ToString().Replace(c, "")
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Builds a string of len decimal digits; a len of zero or less gives "".
	''' </summary>
	Public Shared Function RandomString(ByVal len As Integer) As String
		Dim sourcer() As Char = {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}
		Dim s As String = ""
		Dim r As New Random()
		Dim sleng As Integer = sourcer.Length
		Dim idx As Integer
		For i As Integer = 0 To len - 1
			idx = r.Next(sleng)
			s &= sourcer(idx)
		Next
		Return s
	End Function


	''' <summary>
	''' Returns "" for an empty or missing path, an empty file, or any read error.
	''' </summary>
	Public Shared Function File2Base64(ByVal path As String) As String
		If String.IsNullOrEmpty(path) Then Return ""
		If Not System.IO.File.Exists(path) Then Return ""
		Try
			Using sourceStream As New FileStream(path, FileMode.Open, FileAccess.Read)
				If sourceStream.Length = 0 Then
					Return ""
				End If
				Dim bin(sourceStream.Length - 1) As Byte
				sourceStream.Read(bin, 0, bin.Length)
				Return Convert.ToBase64String(bin)
			End Using
		Catch ex As Exception
			Return ""
		End Try
	End Function
	''' <summary>
	''' 判断节点中括号是否匹配
	''' </summary>
	''' <param name="input"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Function AreBracketMatched(ByVal input As String) As Boolean
		If String.IsNullOrEmpty(input) Then
			Return True
		End If

		' Opening brackets are pushed, and each closing bracket must pop its partner; all other
		' characters are ignored. "a[(b)]" passes, "([)]" fails when ']' pops '(', and "((" fails
		' because the stack is not empty at the end.
		Dim myStack As New Stack
		Dim Open_brace, Close_brace As String
		Dim ch As String
		Open_brace = "(,[,{"
		Close_brace = "),],}"

		For i As Integer = 0 To input.Length - 1

			ch = input.Substring(i, 1)
			If ItemExists(ch, Open_brace, ",") Then
				myStack.Push(ch)
			ElseIf ItemExists(ch, Close_brace, ",") Then
				If myStack.Count = 0 OrElse Not Ultra_BracketMatched(myStack.Pop.ToString, ch) Then
					Return False
				End If
			End If
		Next

		Return myStack.Count = 0
	End Function

	''' <summary>
	''' The empty branches are the three matching pairs and fall through to True; any other pairing
	''' returns False.
	''' </summary>
	Private Shared Function Ultra_BracketMatched(ByVal oped As String, ByVal clozed As String) As Boolean
		If oped = "(" AndAlso clozed = ")" Then
		ElseIf oped = "[" AndAlso clozed = "]" Then
		ElseIf oped = "{" AndAlso clozed = "}" Then
		Else
			Return False
		End If

		Return True
	End Function

End Class
#End Region
End Namespace
