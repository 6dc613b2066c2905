Option Explicit On 
Module GlobalFunctions
    ''' <summary>
    ''' Returns a Boolean boxed as Object, so callers convert it with CBool; either field empty
    ''' gives False.
    ''' </summary>
    Public Function myValidateCode()

        If m_OptionsData.m_regCode = "" Or m_OptionsData.m_regName = "" Then Return False

        Dim tmpClientCode As String
        tmpClientCode = CStr(GenerateCode(m_OptionsData.m_regName))

        ' Only the entered code is trimmed, and the match is case sensitive, so a lowercase "etp"
        ' prefix fails.
        If tmpClientCode = Trim(m_OptionsData.m_regCode) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Spaces and case in the name are ignored, and only the letters a to z count, so digits,
    ''' punctuation and accented letters do not change the code. A name with no such letters gives
    ''' "".
    ''' </summary>
    Public Function GenerateCode(ByVal passedName As String)

        Dim mcValue As Collection
        Dim mChar As Char

        Dim strBase As String
        Dim strTemp As String
        Dim strfinal As String
        Dim strChar As String

        Dim lngKeyval As Integer
        Dim lngCounter As Integer
        Dim strValue As String

        Dim lngChar As Integer
        Dim lngCharMul As Integer

        mcValue = New Collection
        lngKeyval = 0

        ' ----------- Set up strings for our calculations --------------
        strBase = Trim(passedName)
        strBase = strBase.ToLower()
        strBase = strBase.Replace(" ", "")

        If strBase Is "" Then
            Return ""
        End If

        ' --- Beginning Building Serial Number -----------------------------
        For lngCounter = 0 To strBase.Length - 1 'cycle through each value in the passed value
            strChar = CStr(strBase.Chars(lngCounter))
            'select only ONLY letters as valid entries to be included in output key

            If strChar >= "a" And strChar <= "z" Then 'If letter value is  Valid Range (less than z) And (greater than a) then add it to key
                strTemp = strTemp & strChar
            Else
                'remove invalid characters by adding blank string to code (Does not get in the final code)
                strTemp = strTemp & ""
            End If
        Next lngCounter

        If strTemp Is "" Then
            'there are no valid entries at all so no key should be returned
            Return ""
        End If

        'Map Letters To Numbers
        'Formula to match alphabetic characters to numeric codes. (For the Keys)
        mcValue.Add(58, "a")
        mcValue.Add(5, "b")
        mcValue.Add(21, "c")
        mcValue.Add(69, "d")
        mcValue.Add(17, "e")
        mcValue.Add(42, "f")
        mcValue.Add(33, "g")
        mcValue.Add(8, "h")
        mcValue.Add(91, "i")
        mcValue.Add(11, "j")
        mcValue.Add(24, "k")
        mcValue.Add(52, "l")
        mcValue.Add(65, "m")
        mcValue.Add(71, "n")
        mcValue.Add(32, "o")
        mcValue.Add(28, "p")
        mcValue.Add(22, "q")
        mcValue.Add(16, "r")
        mcValue.Add(9, "s")
        mcValue.Add(54, "t")
        mcValue.Add(46, "u")
        mcValue.Add(47, "v")
        mcValue.Add(86, "w")
        mcValue.Add(14, "x")
        mcValue.Add(65, "y")
        mcValue.Add(99, "z")

        ' Convert letters to numbers
        lngKeyval = 5728

        strValue = "ETP" ' Always Precede Value with ETP

        lngChar = 0
        lngCharMul = 0

        ' Build up two parts of the string, one with addition values, another with multiplicative values

        For Each mChar In strTemp
            ' Sums do not depend on letter order, so names made of the same letters get the same
            ' code; each repeat of a letter counts again. A letter worth 10 adds 5738 here and
            ' 57280 below.
            lngChar = lngChar + (mcValue(mChar) + lngKeyval)
        Next mChar

        For Each mChar In strTemp
            lngCharMul = lngCharMul + (mcValue(mChar) * lngKeyval)
        Next mChar

        ' Result is "ETP", the first sum, a dash, then the second sum.
        strfinal = strValue & lngChar & "-" & lngCharMul

        Return strfinal

    End Function

    Public Function LaunchFile(ByVal LaunchFileName As String)

        ' Verify file exists
        Dim tmpFileInfo As New System.IO.FileInfo(LaunchFileName)

        If (tmpFileInfo.Exists) Then
            System.Diagnostics.Process.Start(LaunchFileName)
        Else
            MsgBox(LaunchFileName + " Does not exist")
        End If

    End Function
End Module
