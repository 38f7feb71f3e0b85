Imports System.Text

Module modCodePage
    ''' <summary>
    ''' Code pages the file tools read and write. SCP_CP_Default_Windows is the UTF-16 text that
    ''' .NET strings hold.
    ''' </summary>
    Enum enuStandardCodePages
        SCP_big5 = 950
        SCP_CP_Default_Windows = 1200
        SCP_CP_Big_Endian_Unicode = 1201
        SCP_CP_UTF7 = 65000
        SCP_CP_UTF8 = 65001
    End Enum

    Function StringToBytes(ByVal strText As String, ByVal codePage As enuStandardCodePages) As Byte()
        Return Encoding.GetEncoding(codePage).GetBytes(strText)
    End Function

    ''' <summary>
    ''' Nothing, as MyGetBinaryFile gives for a missing or empty file, reads as an empty text.
    ''' </summary>
    Function BytesToString(ByVal arrBytes() As Byte, ByVal codePage As enuStandardCodePages) As String
        If arrBytes Is Nothing Then Return ""
        Return Encoding.GetEncoding(codePage).GetString(arrBytes)
    End Function

    Function BytesChangeCodePages(ByVal arrBytes() As Byte, ByVal srcCodePage As enuStandardCodePages, ByVal dstCodePage As enuStandardCodePages) As Byte()
        If arrBytes Is Nothing Then Return Nothing
        Return Encoding.Convert(Encoding.GetEncoding(srcCodePage), Encoding.GetEncoding(dstCodePage), arrBytes)
    End Function

    ''' <summary>
    ''' Splits one CSV line on the delimiter. A field in double quotes may hold the delimiter, and
    ''' a doubled quote inside it stands for one quote. With bChangeVariant each field goes through
    ''' CVariant.
    ''' </summary>
    Function SplitMixDelimiterString(ByVal strLine As String, ByVal strDelimiter As String, Optional ByVal bChangeVariant As Boolean = False) As Object()
        Dim fields As New List(Of Object)
        Dim field As New StringBuilder
        Dim quoted As Boolean
        Dim i As Integer = 0
        Do While i < strLine.Length
            If strLine(i) = """"c Then
                If quoted AndAlso i + 1 < strLine.Length AndAlso strLine(i + 1) = """"c Then
                    field.Append(""""c)
                    i += 1
                Else
                    quoted = Not quoted
                End If
            ElseIf Not quoted AndAlso String.CompareOrdinal(strLine, i, strDelimiter, 0, strDelimiter.Length) = 0 Then
                fields.Add(field.ToString)
                field.Length = 0
                i += strDelimiter.Length - 1
            Else
                field.Append(strLine(i))
            End If
            i += 1
        Loop
        fields.Add(field.ToString)
        If bChangeVariant Then
            For i = 0 To fields.Count - 1
                fields(i) = CVariant(fields(i))
            Next
        End If
        Return fields.ToArray
    End Function

    ''' <summary>
    ''' A text that reads as a number becomes a Double; any other text stays as it is.
    ''' </summary>
    Function CVariant(ByVal strValue As String) As Object
        If IsNumeric(strValue) Then Return CDbl(strValue)
        Return strValue
    End Function
End Module
