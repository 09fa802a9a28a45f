''' <summary>
''' Builds a 16-digit local timestamp and converts between character strings and two-digit uppercase
''' hex text. StrByte2StrHex turns each character into two hex digits through Byte2StrHex.
''' StrHex2StrByte reverses that by reading pairs through StrHex2Byte.
''' </summary>
Module Kimlib0

    ''' <summary>
    ''' The result is yyyyMMddHHmmss followed by a fixed "00". Str adds a leading space to positive
    ''' numbers, LTrim removes it, and Right zero-pads, so 9:05:03 becomes "090503".
    ''' </summary>
    Public Function GetTimeInfo2FIM() As String
        Dim sTime As String = ""
        ' Now is read once so that every field comes from the same instant.
        Dim tNow As Object = Now
        sTime = sTime & Right("0000" & LTrim(Str(Year(tNow))), 4)
        sTime = sTime & Right("00" & LTrim(Str(Month(tNow))), 2)
        sTime = sTime & Right("00" & LTrim(Str(DateAndTime.Day(tNow))), 2)
        sTime = sTime & Right("00" & LTrim(Str(Hour(tNow))), 2)
        sTime = sTime & Right("00" & LTrim(Str(Minute(tNow))), 2)
        sTime = sTime & Right("00" & LTrim(Str(Second(tNow))), 2)
        sTime = sTime & "00"
        Return sTime
    End Function

    Public Function Byte2StrHex(ByVal b As Byte) As String
        Dim sHex As String = Hex(b)
        Do While Len(sHex) < 2
            sHex = "0" & sHex
        Loop
        Return sHex
    End Function

    Public Function StrByte2StrHex(ByVal sStrByte As String) As String
        Dim i As Integer
        Dim sResult As String = ""
        For i = 1 To Len(sStrByte)
            ' Each character code must fit in 0–255 for CByte; "A" gives "41".
            sResult = sResult & Byte2StrHex(CByte(Asc(Mid(sStrByte, i, 1))))
        Next
        Return sResult
    End Function

    Public Function StrHex2Byte(ByVal sStrHex As String) As Byte
        ' Only the first two characters are parsed, so "1F" gives 31.
        Return CByte(Val("&H" & Mid(sStrHex, 1, 2)))
    End Function

    Public Function StrHex2StrByte(ByVal sStrHex As String) As String
        Dim i As Integer
        Dim sResult As String = ""
        ' Step 2 walks digit pairs, and an odd final digit is parsed alone.
        For i = 1 To Len(sStrHex) Step 2
            sResult = sResult & Chr(StrHex2Byte(Mid(sStrHex, i, 2)))
        Next
        Return sResult
    End Function

    ''' <summary>
    ''' Pads with spaces to at least 20 characters, then cuts longer input to exactly 20.
    ''' </summary>
    Public Function StringLen20(ByVal StrString As String) As String
        Do While Len(StrString) < 20
            StrString = StrString & " "
        Loop
        Return Left(StrString, 20)
    End Function

    Public Function Byte2Hex(ByVal bVal As Byte) As String
        Return Right("00" & Hex(bVal), 2)
    End Function

End Module
