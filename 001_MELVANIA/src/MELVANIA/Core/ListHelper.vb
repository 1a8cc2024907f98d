' Turns positive integers into list labels: spreadsheet-style letter sequences and uppercase Roman
' numerals.
Imports System.Text

Namespace MELVANIA.Core
Public Class ListHelper
    ''' <summary>
    ''' Works in bijective base 26, so 1→A, 26→Z and 27→AA. For 28, the loop inserts arrChars(27 Mod
    ''' 26) = B and leaves 27 \ 26 = 1, which adds A in front, giving AB. Values below 1 give a
    ''' negative index and throw.
    ''' </summary>
    Public Shared Function GetCharValue(ByVal intValue As Integer) As String
        Dim intCurrent As Integer
        Dim arrChars As Char()
        Dim objStringBuilder As StringBuilder

        arrChars = New Char() {"A"c, "B"c, "C"c, "D"c, "E"c, "F"c, "G"c, "H"c, "I"c, "J"c, "K"c, "L"c, "M"c, _
                               "N"c, "O"c, "P"c, "Q"c, "R"c, "S"c, "T"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c}
        objStringBuilder = New StringBuilder()
        intCurrent = intValue

        Do While intCurrent > 26
            objStringBuilder.Insert(0, arrChars((intCurrent - 1) Mod 26))
            intCurrent = (intCurrent - 1) \ 26
        Loop
        objStringBuilder.Insert(0, arrChars((intCurrent - 1) Mod 26))

        Return objStringBuilder.ToString()
    End Function

    ''' <summary>
    ''' Each decimal digit picks the row digit − 1, and its place picks the column, from thousands
    ''' to units: 1994 gives M, CM, XC, IV = MCMXCIV. Zero gives an empty string, and the thousands
    ''' column has entries only up to 3.
    ''' </summary>
    Public Shared Function GetRomanValue(ByVal intValue As Integer) As String
        Dim objStringBuilder As StringBuilder
        Dim arrRoman As String(,)
        Dim intDigit As Integer
        Dim intPosition As Integer
        Dim intFactor As Integer

        arrRoman = New String(,) {{"M", "C", "X", "I"}, _
                                  {"MM", "CC", "XX", "II"}, _
                                  {"MMM", "CCC", "XXX", "III"}, _
                                  {Nothing, "CD", "XL", "IV"}, _
                                  {Nothing, "D", "L", "V"}, _
                                  {Nothing, "DC", "LX", "VI"}, _
                                  {Nothing, "DCC", "LXX", "VII"}, _
                                  {Nothing, "DCCC", "LXXX", "VIII"}, _
                                  {Nothing, "CM", "XC", "IX"}}
        ' A capacity of 15 fits the longest result, MMMDCCCLXXXVIII for 3888.
        objStringBuilder = New StringBuilder(15)

        For intPosition = 0 To 3
            intFactor = CInt(Math.Pow(10, 3 - intPosition))
            intDigit = intValue \ intFactor
            intValue -= intDigit * intFactor
            If intDigit > 0 Then
                objStringBuilder.Append(arrRoman(intDigit - 1, intPosition))
            End If
        Next

        Return objStringBuilder.ToString()
    End Function
End Class
End Namespace
