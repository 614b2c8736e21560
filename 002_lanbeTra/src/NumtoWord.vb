' Spells numbers out in English words. The Decimal overload checks the range, splits the text of
' the absolute value at the current culture's decimal separator, and hands the whole part to the
' Integer overload. It then spells up to nine fraction digits one at a time. The Integer overload
' calls itself for each billion, million, thousand and hundred group, then finishes the last two
' digits. Every word comes from the member names of RootNumbers, and the joining words come from
' shared string fields.
Imports System.Text
Imports System.ComponentModel
Imports System.Globalization

Public Class NumtoWord
    ''' <summary>
    ''' Each member name is the word for its value, and lookups go by value. A word exists only for
    ''' 0–20, the tens, and the four group sizes.
    ''' </summary>
    Public Enum RootNumbers
        zero = 0
        one = 1
        two = 2
        three = 3
        four = 4
        five = 5
        six = 6
        seven = 7
        eight = 8
        nine = 9
        ten = 10
        eleven = 11
        twelve = 12
        thirteen = 13
        fourteen = 14
        fifteen = 15
        sixteen = 16
        seventeen = 17
        eighteen = 18
        nineteen = 19
        twenty = 20
        thirty = 30
        forty = 40
        fifty = 50
        sixty = 60
        seventy = 70
        eighty = 80
        ninety = 90
        hundred = 100
        thousand = 1000
        million = 1000000
        billion = 1000000000
    End Enum
    ''' <summary>
    ''' The whole part stays within Integer.MaxValue, so CInt of the integer text in GetNumberWords
    ''' cannot overflow.
    ''' </summary>
    Private Const MAX_DECIMAL_VALUE As Decimal = 2147483647.2147483647D

    ''' <summary>
    ''' Read once from the current culture, so it matches the separator that Decimal.ToString
    ''' produces in that same culture.
    ''' </summary>
    Private Shared DecimalSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Private Shared GroupSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

    Private Shared SpaceString As String = " "
    Private Shared AndString As String = "and"
    Private Shared DashString As String = "-"
    Private Shared DecimalString As String = "point"
    Private Shared NegativeString As String = "negative"
    ''' <summary>
    ''' Gets the string name of the supplied number
    ''' </summary>
    ''' <param name="number">Enumerated numbers form root of the number system</param>
    ''' <returns>String value of the supplied enumerated number</returns>
    ''' <remarks></remarks>
    <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Function GetRootNumberWord(ByVal number As RootNumbers) As String
        ' Enum.GetName gives Nothing for a value with no member.
        Return System.Enum.GetName(GetType(RootNumbers), number)
    End Function
    ''' <summary>
    ''' Gets the string name of the supplied number
    ''' </summary>
    ''' <param name="number">Numbers form root of the number system</param>
    ''' <returns>String value of the supplied number</returns>
    ''' <remarks></remarks>
    <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Function GetRootNumberWord(ByVal number As Integer) As String
        ' An Integer without a member, such as 21, gives Nothing, and StringBuilder.Append adds
        ' nothing for it.
        Return System.Enum.GetName(GetType(RootNumbers), number)
    End Function
    'For cheque printing, we allow only upto Integer
    Public Function GetDigitWords(ByVal number As Integer) As String
        ' Spells each character of the number's text as its own digit word, so 405 gives "four
        ' zero five".
        Dim retval As New Text.StringBuilder
        Dim numStr As Char() = number.ToString.ToCharArray
        For Each c As Char In numStr
            If retval.Length > 0 Then retval.Append(SpaceString)
            retval.Append(GetRootNumberWord(Val(c)))
        Next
        Return retval.ToString
    End Function
    ''' <summary>
    ''' Input beyond ±MAX_DECIMAL_VALUE gives the literal "Overflow" instead of words.
    ''' </summary>
    Public Function GetNumberWords(ByVal number As Decimal) As String
        If number > MAX_DECIMAL_VALUE OrElse number < -MAX_DECIMAL_VALUE Then
            Return "Overflow"
        End If
        Dim retval As New Text.StringBuilder
        ' Abs is applied first, so the sign never appears in parts; the word "negative" is added
        ' separately below.
        Dim parts As String() = System.Math.Abs(number).ToString.Split(New String() {DecimalSeparator}, StringSplitOptions.None)
        If number < 0 Then retval.Append(NegativeString) : retval.Append(SpaceString)
        retval.Append(GetNumberWords(CInt(parts(0))))
        ' Decimal keeps trailing zeros of its scale (12.50 prints as "12.50"), so the fraction
        ' counts only if something is left after trimming zeros.
        If parts.Length > 1 AndAlso parts(1).TrimEnd(New Char() {"0"c}).Length > 0 Then 'Has a decimal part
            retval.Append(SpaceString)
            retval.Append(DecimalString)
            retval.Append(SpaceString)
            Dim dec As String = parts(1).TrimEnd(New Char() {"0"c})
            ' Only the first nine fraction digits are kept; the rest are dropped without rounding.
            If dec.Length > 9 Then
                dec = dec.Substring(0, 9)
            End If
            ' Each kept digit becomes its own word, so 12.50 gives "twelve point five" and 0.05
            ' gives "zero point zero five".
            retval.Append(String.Join(SpaceString, dec.Select(Function(digit) GetRootNumberWord(Val(digit)))))
        End If
        Return retval.ToString
    End Function

    ''' <summary>
    ''' Zero is handled apart, because the group loop below would otherwise produce an empty string.
    ''' </summary>
    Public Function GetNumberWords(ByVal number As Integer) As String
        If number = 0 Then
            Return GetRootNumberWord(0)
        ElseIf number < 0 Then
            Return NegativeString & SpaceString & GetNumberWords(System.Math.Abs(number))
        Else
            Dim retval As New Text.StringBuilder
            ' The exponent steps 9, 6, 3, 2, and then 0 ends the loop, so the groups are billion,
            ' million, thousand and hundred.
            Dim exponent As Integer = 9
            While exponent > 1
                ' Math.Pow returns a Double, which is converted to Integer here.
                Dim curdevisor As Integer = System.Math.Pow(10, exponent)
                If number \ curdevisor > 0 Then
                    ' The group count is spelled by recursion; for 1234567 this gives "one million
                    ' ", then "two hundred and thirty-four thousand ", then "five hundred ", with
                    ' remainder 67.
                    retval.Append(GetNumberWords(number \ curdevisor))
                    retval.Append(SpaceString)
                    retval.Append(GetRootNumberWord(curdevisor))
                    retval.Append(SpaceString)
                    number = number Mod curdevisor
                End If
                ' Switches to the next smaller group size, and only after the current group has
                ' been taken out of number.
                Select Case exponent
                    Case 9 : exponent = 6
                    Case 6 : exponent = 3
                    Case 3 : exponent = 2
                    Case Else : exponent = 0
                End Select
            End While
            If number > 0 Then
                ' "and" joins the last two digits only when a group word came before, so 67 alone
                ' gives "sixty-seven" and 567 gives "five hundred and sixty-seven".
                If retval.Length > 0 Then retval.Append(AndString) : retval.Append(SpaceString)
                If number < 20 Then
                    retval.Append(GetRootNumberWord(number))
                Else
                    ' For 20 and above, the tens word comes first: 67 gives 60, "sixty", and then
                    ' "-seven" below; a multiple of ten gets no dash.
                    retval.Append(GetRootNumberWord(10 * (number \ 10)))
                    Dim lastDevisor As Integer = number Mod 10
                    If lastDevisor > 0 Then
                        retval.Append(DashString)
                        retval.Append(GetRootNumberWord(lastDevisor))
                    End If
                End If
            End If
            ' A round number such as 2000 ends with a trailing space, because each group word is
            ' followed by SpaceString.
            Return retval.ToString
        End If
    End Function

End Class
