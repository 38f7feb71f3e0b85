' Reads values from INI-style text without the Windows profile API, by locating section headers
' and "key=" lines with plain string searches. The My* functions load the whole file as Big5 text
' on every call and pass it to the matching Str* function, so repeated lookups re-read the file
' each time. StrGetPrivateProfileSection is the base step: the string, number and object readers
' get a key's value from the section text it returns. A line must end in CRLF to be matched as a
' header or to end a key's value.
Option Strict Off
Option Explicit On

Module modProFile
    ''' <summary>
    ''' Length of vbCrLf, which is 2, used to step back onto the CRLF that ends a section header.
    ''' </summary>
    Private lenNewLine As Integer = Len(vbCrLf)
    Public Function MyGetPrivateProfileSectionEx( _
        ByVal lpApplicationName As String, ByVal lpFilename As String) As String
        '讀取完整Section內容
        Dim strIniFile As String

        ' The file is always decoded as Big5, whatever its actual encoding.
        strIniFile = MyGetFullTextFile(lpFilename, enuStandardCodePages.SCP_big5)
        MyGetPrivateProfileSectionEx = StrGetPrivateProfileSection( _
            lpApplicationName, strIniFile)

    End Function

    Public Function MyMultiLineGetPrivateProfileSection( _
        ByVal lpApplicationName As String, ByVal lpFilename As String, _
        Optional ByVal wFlags As enuNoGetData = enuNoGetData.No_Common Or enuNoGetData.No_Null_Line) As String()

        Dim strIniFile As String

        strIniFile = MyGetFullTextFile(lpFilename, enuStandardCodePages.SCP_big5)
        MyMultiLineGetPrivateProfileSection = StrMultiLineGetPrivateProfileSection( _
            lpApplicationName, strIniFile, wFlags)

    End Function

    Public Function MyGetPrivateProFileString( _
        ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpFilename As String, Optional ByVal lpDefault As String = "") _
        As String

        Dim strIniFile As String

        strIniFile = MyGetFullTextFile(lpFilename, enuStandardCodePages.SCP_big5)
        MyGetPrivateProFileString = StrGetPrivateProFileString( _
            lpApplicationName, lpKeyName, strIniFile, lpDefault)

    End Function

    Public Function MyGetPrivateProFileVal( _
        ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpFilename As String, Optional ByVal lpDefault As Double = 0) _
        As Double

        Dim strIniFile As String

        strIniFile = MyGetFullTextFile(lpFilename, enuStandardCodePages.SCP_big5)
        MyGetPrivateProFileVal = StrGetPrivateProFileVal( _
            lpApplicationName, lpKeyName, strIniFile, lpDefault)

    End Function

    Public Function MyGetPrivateProFileVariant( _
        ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpFilename As String, Optional ByVal lpDefault As Object = Nothing) _
        As Object

        Dim strIniFile As String

        strIniFile = MyGetFullTextFile(lpFilename, enuStandardCodePages.SCP_big5)
        MyGetPrivateProFileVariant = StrGetPrivateProFileVariant( _
            lpApplicationName, lpKeyName, strIniFile, lpDefault)

    End Function


    Public Function StrGetPrivateProfileSection( _
        ByVal lpApplicationName As String, ByVal strIniFile As String) As String
        '讀取完整Section內容
        Dim iAd1 As Integer, iAd2 As Integer

        ' The header must be followed by CRLF, so a header on the file's last line with no
        ' trailing newline is never found; InStr uses binary comparison here, so the section name
        ' is case-sensitive.
        lpApplicationName = "[" & lpApplicationName & "]" & vbCrLf
        iAd1 = InStr(1, strIniFile, lpApplicationName)
        If iAd1 = 0 Then
            StrGetPrivateProfileSection = ""
            Exit Function
        End If
        ' iAd1 now points at the first character after the header's CRLF.
        iAd1 = iAd1 + Len(lpApplicationName)
        ' The section ends at the next line that starts with "[", which may be the line right after
        ' the header. Example: "[Server]" CRLF "Window=556" CRLF "[Client]" returns "Window=556"
        ' without the final CRLF, and "[Server]" CRLF "[Client]" returns "".
        iAd2 = InStr(iAd1 - lenNewLine, strIniFile, vbCrLf & "[")
        If iAd2 = 0 Then
            StrGetPrivateProfileSection = Mid$(strIniFile, iAd1)
        Else
            ' For an empty section iAd2 equals iAd1 - 2, so the length would be -2; Math.Max
            ' clamps it to 0.
            StrGetPrivateProfileSection = Mid$(strIniFile, iAd1, Math.Max(0, iAd2 - iAd1))
        End If
    End Function

    Public Function StrMultiLineGetPrivateProfileSection( _
        ByVal lpApplicationName As String, ByVal strIniFile As String, _
        Optional ByVal wFlags As enuNoGetData = enuNoGetData.No_Common Or enuNoGetData.No_Null_Line) As String()

        '將Section內容切成Array
        Dim strBuff As String
        Dim strLine() As String

        strBuff = StrGetPrivateProfileSection(lpApplicationName, strIniFile)
        strLine = RemoveUnSelectLine( _
            Split(strBuff, vbCrLf), wFlags)

        ' Callers get Nothing, not an empty array, when the filter leaves no lines, so they must
        ' check for Nothing before using Length.
        If strLine.Length = 0 Then
            Return Nothing
        Else
            Return strLine
        End If
    End Function

    'test.ini內容
    '[Server]
    'Windows=Hello World
    'Window=556
    '[Client]
    'Windows=Goodbye World
    '---------------------------------------------------------------------
    '在strIniFile中找到[Server]段, 在該段中找到Windows鍵, 傳回Hello World
    '---------------------------------------------------------------------
    '在strIniFile中找到[Server]段, 在該段中找到Window鍵, 傳回 556
    '---------------------------------------------------------------------
    '在strIniFile中找到[Server]段, 在該段中找到Windvv鍵, 傳回 ""
    '=====================================================================
    Public Function StrGetPrivateProFileString( _
        ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal strIniFile As String, Optional ByVal lpDefault As String = "") _
        As String

        Dim strBuff As String
        Dim iLen As Integer, iAd As Integer

        ' The default is returned only when the key is absent; a present key with an empty value
        ' yields "".
        StrGetPrivateProFileString = lpDefault
        ' The leading CRLF anchors the match to the start of a line, so "Window=" cannot match the
        ' end of a key such as "MyWindow=". The key must be followed directly by "=" with no
        ' spaces.
        lpKeyName = vbCrLf & lpKeyName & "="

        ' CRLF is prepended so the section's first key also has a CRLF in front of it and can be
        ' matched.
        strBuff = vbCrLf & StrGetPrivateProfileSection(lpApplicationName, strIniFile)

        ' Key matching is case-insensitive and the first match wins. Example: in the test.ini
        ' sample, "\r\nWindow=" skips "Windows=Hello World" and matches the next line, giving
        ' "556".
        iAd = InStr(1, strBuff, lpKeyName, CompareMethod.Text)
        If iAd <> 0 Then
            iAd = iAd + Len(lpKeyName)
            iLen = InStr(iAd, strBuff, vbCrLf)
            ' The last line of a section has no CRLF after it, so its value runs to the end of the
            ' buffer.
            If iLen = 0 Then
                strBuff = Mid$(strBuff, iAd)
            Else
                strBuff = Mid$(strBuff, iAd, iLen - iAd)
            End If
            StrGetPrivateProFileString = strBuff
        End If
    End Function

    Public Function StrGetPrivateProFileVal( _
            ByVal lpApplicationName As String, ByVal lpKeyName As String, _
            ByVal strIniFile As String, Optional ByVal lpDefault As Double = 0 _
        ) As Double

        Dim strBuff As String

        StrGetPrivateProFileVal = lpDefault

        ' "" is passed as the default so that a missing key and an empty value can both be caught
        ' below.
        strBuff = StrGetPrivateProFileString( _
                lpApplicationName, lpKeyName, strIniFile, "")

        If strBuff <> "" Then
            ' CDbl throws on text that is not numeric, and it parses using the current culture.
            StrGetPrivateProFileVal = CDbl(strBuff)
        End If

    End Function

    Public Function StrGetPrivateProFileVariant( _
        ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal strIniFile As String, Optional ByVal lpDefault As Object = Nothing _
    ) As Object

        Dim strBuff As String

        StrGetPrivateProFileVariant = lpDefault

        strBuff = StrGetPrivateProFileString( _
                lpApplicationName, lpKeyName, strIniFile, "")

        ' A missing key or an empty value returns lpDefault unchanged.
        If strBuff <> "" Then
            StrGetPrivateProFileVariant = CVariant(strBuff)
        End If

    End Function

End Module
