' Provides file and path helpers over the VB runtime and System.IO. Text reads go from
' MyGetMultiLineFile or MyReadCSVFile through MyGetFullTextFile to MyGetBinaryFile. On the way,
' the raw bytes are converted from the given code page, Big5 by default, before decoding.
' MySaveFullTextFile encodes text and hands it to MySaveBinaryFile, which creates the target
' folder first. The name-splitting helpers feed MyDir, and MyGetSerialNumber reads a volume serial
' through the Win32 GetVolumeInformation call.
Imports System.IO

Module modFileTool
    Const MAX_PATH = 260
    Declare Function GetVolumeInformation Lib "kernel32.dll" Alias "GetVolumeInformation" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer
    ''' <summary>
    ''' Pads the hex serial to eight digits and splits it 4-4, so serial &amp;H1A2B3C gives
    ''' "001A2B3C" and then "001A-2B3C". A bare drive letter such as "D" becomes "D:\". If the call
    ''' fails, the serial stays 0 and the result is "0000-0000".
    ''' </summary>
    Function MyGetSerialNumber(Optional ByVal strDriver As String = "C:\") As String
        Dim dwStatus As Integer
        Dim dwSerial, dwMaxFileName, dwFileFlags As Integer
        Dim strBuf, strDisk As String
        Dim strHex As String

        If Len(strDriver) = 1 Then strDriver = strDriver & ":\"

        strBuf = New String(" ", MAX_PATH + 1)
        strDisk = New String(" ", MAX_PATH + 1)
        dwStatus = GetVolumeInformation(strDriver, strBuf, MAX_PATH + 1, dwSerial, dwMaxFileName, dwFileFlags, strDisk, MAX_PATH + 1)

        strHex = Hex(dwSerial)

        MyGetSerialNumber = New String("0", 8 - strHex.Length()) & strHex
        MyGetSerialNumber = Left(MyGetSerialNumber, 4) & "-" & Right(MyGetSerialNumber, 4)
        
    End Function

    Function MyReadCSVFile(ByVal strFile As String, Optional ByVal srcCodePage As enuStandardCodePages = enuStandardCodePages.SCP_big5, Optional ByVal bChangeVariant As Boolean = False)
        Dim strText As String
        Dim arrLineData() As String
        Dim arrData()
        Dim i As Integer

        strText = MyGetFullTextFile(strFile, srcCodePage)
        ' Only one trailing CRLF is dropped, so "a,b" CRLF "c" CRLF yields two records rather than
        ' a third empty one. Each record is whatever SplitMixDelimiterString returns for its line.
        If Right(strText, Len(vbCrLf)) = vbCrLf Then strText = Left(strText, Len(strText) - Len(vbCrLf))
        arrLineData = Split(strText, vbCrLf)

        ReDim arrData(UBound(arrLineData))
        For i = 0 To UBound(arrLineData)
            arrData(i) = SplitMixDelimiterString(arrLineData(i), ",", bChangeVariant)
        Next

        MyReadCSVFile = arrData
    End Function

    Function MyGetAppPath() As String
        MyGetAppPath = Application.StartupPath
    End Function

    ''' <summary>
    ''' Backslashes become forward slashes first, then the first case-insensitive "$(AppPath)" is
    ''' replaced by the startup folder. So "$(apppath)\data\a.txt" becomes the startup path followed
    ''' by "/data/a.txt", and the inserted path keeps its own backslashes.
    ''' </summary>
    Function MyGetTruePath(ByVal strFilename As String) As String
        Dim i, iPos As Integer

        Dim arrOldString() As String = {"$(AppPath)"}
        Dim arrNewString() As String = {MyGetAppPath()}

        strFilename = Replace(strFilename, "\", "/")
        For i = 0 To UBound(arrOldString)
            iPos = InStr(LCase(strFilename), LCase(arrOldString(i)))
            If iPos > 0 Then strFilename = Left(strFilename, iPos - 1) & arrNewString(i) & Mid(strFilename, iPos + Len(arrOldString(i)))
        Next

        MyGetTruePath = strFilename
    End Function

    '取絶對路徑的目錄名稱
    Function MyGetPathName(ByVal strFilename As String) As String
        Dim iPos As Integer

        ' Normalizing forward slashes lets either separator count: "C:/a/b.txt" gives "C:\a",
        ' "C:\a\" gives "C:\a", and a bare name gives an empty string.
        strFilename = Replace(strFilename, "/", "\")
        iPos = InStrRev(strFilename, "\")
        If iPos > 0 Then
            MyGetPathName = Left(strFilename, iPos - 1)
        Else
            MyGetPathName = ""
        End If

    End Function

    '取絶對路徑的文件名稱
    Function MyGetFileName(ByVal strFilename As String) As String
        Dim iPos As Integer

        ' Only backslashes split here, so "a/b.txt" comes back whole and a trailing backslash
        ' gives an empty name.
        iPos = InStrRev(strFilename, "\")
        If iPos > 0 Then
            MyGetFileName = Mid(strFilename, iPos + 1)
        Else
            MyGetFileName = strFilename
        End If

    End Function

    '取文件名的首碼
    Function MyGetFileFirstName(ByVal strFilename As String) As String
        Dim iPos As Integer

        ' Taking the file name first keeps dots in folder names out of the search. The last dot
        ' wins, so "a.tar.gz" gives "a.tar".
        strFilename = MyGetFileName(strFilename)
        iPos = InStrRev(strFilename, ".")
        If iPos > 0 Then
            MyGetFileFirstName = Left(strFilename, iPos - 1)
        Else
            MyGetFileFirstName = strFilename
        End If

    End Function

    '取文件名的尾碼
    Function MyGetFileExtendName(ByVal strFilename As String) As String
        Dim iPos As Integer

        ' The whole argument is searched for its last dot, so "a.tar.gz" gives "gz" and a string
        ' with no dot gives an empty string.
        iPos = InStrRev(strFilename, ".")
        If iPos > 0 Then
            MyGetFileExtendName = Mid(strFilename, iPos + 1)
        Else
            MyGetFileExtendName = ""
        End If

    End Function

    ''' <summary>
    ''' Creates every missing level. An existing folder still returns True, and any exception
    ''' returns False.
    ''' </summary>
    Function MyCreateDirectory(ByVal strPath As String) As Boolean
        Try
            Directory.CreateDirectory(strPath)
        Catch
            Return False
        End Try

        Return True
    End Function

    Function MyFileCopy(ByVal sourceFileName As String, ByVal destFileName As String, Optional ByVal bOverWrite As Boolean = True) As Boolean
        Try
            ' The result is ignored. A destination with no folder part gives an empty path,
            ' creating it returns False, and the copy still runs, so File.Copy alone decides
            ' success.
            MyCreateDirectory(MyGetPathName(destFileName))
            File.Copy(sourceFileName, destFileName, bOverWrite)
        Catch
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the matching names as an array, or Nothing when nothing matched. Entries from
    ''' subfolders are prefixed with their relative folder path. The default attributes admit every
    ''' kind of entry, folders included.
    ''' </summary>
    Function MyDir(ByVal strFilename As String, Optional ByVal Attributes As FileAttribute = FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory Or FileAttribute.Archive, Optional ByVal bSearchSub As Boolean = False)
        Dim i, j As Integer
        Dim count As Integer = -1

        Dim arrData() As String
        Dim arrFolder()
        ReDim arrData(0)

        Dim strPath, strCurFilename, strRetValue As String

        ' These are taken before the pattern is extended below, so each recursive call reuses the
        ' original name part in its subfolder. A folder named without a trailing backslash is
        ' itself the searched folder, with every name.
        strPath = MyGetPathName(strFilename)
        strCurFilename = MyGetFileName(strFilename)

        ' "C:\data\" searches "C:\data\*.*" with an empty name part. A name containing a dot, "*"
        ' or "?" is used as given. Any other name that is a directory, such as "C:\data", becomes
        ' "C:\data\*.*" with that folder as the search root.
        If Right(strFilename, 1) = "\" Then
            strFilename &= "*.*"
        Else
            If InStrRev(strFilename, ".") > 0 Or InStrRev(strFilename, "*") > 0 Or InStrRev(strFilename, "?") > 0 Then
                'nop
            ElseIf (GetAttr(strFilename) And FileAttribute.Directory) Then
                strPath = strFilename
                strCurFilename = "*.*"
                strFilename &= "\*.*"
            End If
        End If

        strRetValue = Dir(strFilename, Attributes)

        If strRetValue <> "" Or bSearchSub Then
            ' This loop finishes before any recursive call because Dir keeps one shared search
            ' state, which a nested Dir(pattern) would restart. With bSearchSub, subfolders are
            ' searched even when this folder has no matches.
            Do Until strRetValue = ""
                count += 1

                ReDim Preserve arrData(count)
                arrData(count) = strRetValue

                strRetValue = Dir()
            Loop

            If bSearchSub = True Then
                ' One slot per subfolder, whether or not its name matches the pattern. Slots of
                ' folders with no match stay Nothing and are skipped when merging.
                Dim arrSub() As String = Directory.GetDirectories(strPath)
                ReDim arrFolder(UBound(arrSub))
                For i = 0 To UBound(arrSub)
                    ' Only the folder's own name is prefixed here, and deeper calls prefix theirs
                    ' first, so a hit two levels down reads "sub\deeper\file.txt".
                    arrSub(i) = Path.GetFileName(arrSub(i))
                    arrFolder(i) = MyDir(strPath & "\" & arrSub(i) & "\" & strCurFilename, Attributes, bSearchSub)
                    If Not IsNothing(arrFolder(i)) Then
                        For j = 0 To UBound(arrFolder(i))
                            arrFolder(i)(j) = arrSub(i) & "\" & arrFolder(i)(j)
                        Next
                    End If
                Next

                For i = 0 To UBound(arrFolder)
                    If Not IsNothing(arrFolder(i)) Then
                        For j = 0 To UBound(arrFolder(i))
                            count += 1

                            ReDim Preserve arrData(count)
                            arrData(count) = arrFolder(i)(j)
                        Next
                    End If
                Next
            End If

            Return IIf(count < 0, Nothing, arrData)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns False only when the file does not exist. An exception from Delete is not caught.
    ''' </summary>
    Function MyDeleteFile(ByVal strFilename As String) As Boolean
        Dim fileFD As System.IO.FileInfo

        fileFD = New System.IO.FileInfo(strFilename)
        MyDeleteFile = False

        If fileFD.Exists() Then
            fileFD.Delete()
            MyDeleteFile = True
        End If
    End Function

    Function IsFileExist(ByVal lpFilename As String) As Boolean
        Dim fileFD As System.IO.FileInfo

        fileFD = New System.IO.FileInfo(lpFilename)
        IsFileExist = fileFD.Exists()

    End Function

    Function IsDirectoryExist(ByVal lpPathname As String) As Boolean
        IsDirectoryExist = Directory.Exists(lpPathname)
    End Function

    ''' <summary>
    ''' For the four listed code pages, U+FEFF is put before the text ahead of conversion. Big5 and
    ''' other pages get nothing added. The file is always rewritten from offset 0.
    ''' </summary>
    Function MySaveFullTextFile(ByVal strText As String, ByVal lpFilename As String, Optional ByVal srcCodePage As enuStandardCodePages = enuStandardCodePages.SCP_big5)
        Dim arrByte() As Byte

        Select Case srcCodePage                     '如果是 UNICODE 則 Header 加上一個 BOM 且回存 
            Case enuStandardCodePages.SCP_CP_Default_Windows _
                , enuStandardCodePages.SCP_CP_Big_Endian_Unicode _
                , enuStandardCodePages.SCP_CP_UTF8 _
                , enuStandardCodePages.SCP_CP_UTF7
                strText = ChrW(&HFEFF) & strText
        End Select

        arrByte = StringToBytes(strText, srcCodePage)

        Return MySaveBinaryFile(arrByte, lpFilename, 0, FileMode.Create)
    End Function

    ''' <summary>
    ''' hFileSeek -1 means write at the file's length, which is read before the stream opens, and a
    ''' positive value sets the write position. The default FileMode.Create empties the file on
    ''' open, so appending needs Open or OpenOrCreate.
    ''' </summary>
    Function MySaveBinaryFile(ByVal arrBytes() As Byte, ByVal lpFilename As String, Optional ByVal hFileSeek As Long = 0, Optional ByVal nFileMode As System.IO.FileMode = FileMode.Create)
        Dim sFolder As String = MyGetPathName(lpFilename)

        If Not IsDirectoryExist(sFolder) Then MyCreateDirectory(sFolder)

        If hFileSeek = -1 Then hFileSeek = FileLen(lpFilename)

        Dim fileFD As System.IO.FileStream = New FileStream(lpFilename, nFileMode)
        If hFileSeek > 0 Then fileFD.Position = hFileSeek

        ' A Nothing array still creates or truncates the file according to nFileMode, and no bytes
        ' are written.
        If IsNothing(arrBytes) Then

        Else
            fileFD.Write(arrBytes, 0, UBound(arrBytes) + 1)
        End If

        fileFD.Close()
        fileFD.Dispose()

    End Function

    Function MyGetBinaryFile(ByVal lpFilename As String, Optional ByVal hFileSeek As Long = 0, Optional ByVal GetLen As Long = 0)
        Dim fileFD As System.IO.FileInfo
        fileFD = New System.IO.FileInfo(lpFilename)

        If fileFD.Exists = False Then Return Nothing

        Dim FSize, iGetLen As Long
        FSize = fileFD.Length
        If FSize = 0 Then Return Nothing

        Dim FStream As System.IO.FileStream
        ' The count is the bytes left after hFileSeek, capped by GetLen when set. With length 100
        ' and seek 10, GetLen 50 reads 50 and GetLen 0 or 200 reads 90.
        FSize -= hFileSeek
        If GetLen > 0 Then
            If FSize > GetLen Then FSize = GetLen
        End If

        ' FileShare.ReadWrite lets this read proceed while other handles hold the file open for
        ' reading or writing.
        FStream = fileFD.Open(FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        If hFileSeek > 0 Then FStream.Position = hFileSeek

        Dim rdBuf(FSize - 1) As Byte
        iGetLen = FStream.Read(rdBuf, 0, FSize)
        FStream.Close()

        Return rdBuf

    End Function

    Function MyGetFullTextFile(ByVal lpFilename As String, Optional ByVal srcCodePage As enuStandardCodePages = enuStandardCodePages.SCP_big5) As String
        Dim arrBytes() As Byte

        ' Bytes are converted from srcCodePage to the default Windows code page and then decoded
        ' with that same page.
        arrBytes = BytesChangeCodePages(MyGetBinaryFile(lpFilename), srcCodePage, enuStandardCodePages.SCP_CP_Default_Windows)
        Return BytesToString(arrBytes, enuStandardCodePages.SCP_CP_Default_Windows)
    End Function

    Enum enuNoGetData
        No_Default = 0
        No_Common = 1
        No_Null_Line = 2
        No_NotData = 3
    End Enum

    Function MyGetMultiLineFile(ByVal lpFilename As String, Optional ByVal wFlags As enuNoGetData = 0, Optional ByVal srcCodePage As enuStandardCodePages = enuStandardCodePages.SCP_big5) As String()
        Dim arrLines() As String

        arrLines = RemoveUnSelectLine(Split(MyGetFullTextFile(lpFilename, srcCodePage), vbCrLf), wFlags)

        Return arrLines
    End Function

    ''' <summary>
    ''' bNoGet True means the line is kept. Flags combine as bits, so No_NotData (3) applies both
    ''' the comment rule and the blank-line rule.
    ''' </summary>
    Function RemoveUnSelectLine(ByVal arrMultiLine() As String, Optional ByVal wFlags As enuNoGetData = 0) As String()
        Dim i, iPos As Integer
        Dim bFound As Boolean
        Dim bNoGet As Boolean
        Dim arrGetLines() As String
        Dim iGetLineCount As Integer

        ReDim arrGetLines(UBound(arrMultiLine))
        iGetLineCount = -1
        For i = 0 To UBound(arrMultiLine)
            bNoGet = True

            If wFlags And enuNoGetData.No_Common Then
                bFound = False

                ' Each line is cut at its first apostrophe, then at the first "rem " in any case,
                ' with no regard for quotes. "x = 1 ' set" is kept as "x = 1 ", while "  ' note"
                ' is dropped. The caller's elements change too, since ByVal passes the array
                ' reference.
                iPos = InStr(arrMultiLine(i), "'")
                If iPos > 0 Then
                    bFound = True
                    arrMultiLine(i) = Left(arrMultiLine(i), iPos - 1)
                End If

                iPos = InStr(LCase(arrMultiLine(i)), "rem ")
                If iPos > 0 Then
                    bFound = True
                    arrMultiLine(i) = Left(arrMultiLine(i), iPos - 1)
                End If

                If bFound And Len(Trim(arrMultiLine(i))) = 0 Then bNoGet = False
            End If

            If wFlags And enuNoGetData.No_Null_Line Then
                ' Null characters are removed before trimming, so a line of only Chr(0) and spaces
                ' counts as blank.
                If Len(Trim(Replace(arrMultiLine(i), Chr(0), ""))) = 0 Then bNoGet = False
            End If

            If bNoGet Then
                iGetLineCount += 1
                arrGetLines(iGetLineCount) = arrMultiLine(i)
            End If
        Next

        ' The array was sized for every line. If none is kept, the count stays -1 and this yields
        ' an empty array.
        ReDim Preserve arrGetLines(iGetLineCount)

        RemoveUnSelectLine = arrGetLines
    End Function
End Module
