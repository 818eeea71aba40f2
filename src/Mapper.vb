' Rewrites text character by character through a lookup table read from a colon-separated map
' file, working on each character's four-digit hex code. LoadMappingTable fills MappingTable and
' picks which side of each line becomes the key. It must run before Mapping, which dispatches to
' UnicodeToASCII or ASCIIToUnicode. Both converters pad each code to four hex digits and look it
' up. When there is no entry they fall back to the code itself, then turn the result back into
' characters with mstrTranslateFromHex, so an unmapped character passes through unchanged.
Imports System.IO

Public Class Mapper
    Public MappingTable As Hashtable
    Public Sub New()
        MappingTable = New Hashtable
    End Sub
    ''' <summary>
    ''' Each line is "left:right". For Unicode tables the right side is the key, otherwise the left.
    ''' The first line with a given key wins. The table is cleared first, so it holds only the map
    ''' and direction of this load. A line without ":" is skipped. Only IOException is caught here.
    ''' </summary>
    Public Sub LoadMappingTable(ByVal MappingTableName As String, ByVal IsUnicode As Boolean)
        MappingTable.Clear()

        If IsUnicode = True Then
            Try
                Dim reader1 As TextReader = New StreamReader(MappingTableName)
                Dim line As String = ""
                Dim strArray() As String
                line = reader1.ReadLine
                While (Not (line Is Nothing))
                    strArray = line.Split(New Char() {":"c})
                    ' ContainsKey guards Add, which would throw on a repeated key, and any fields
                    ' past the second are ignored.
                    If strArray.Length > 1 AndAlso MappingTable.ContainsKey(strArray(1)) = False Then
                        MappingTable.Add(strArray(1), strArray(0))
                    End If
                    line = reader1.ReadLine
                End While
                reader1.Close()
                reader1 = Nothing
            Catch ex As IOException
                MsgBox(ex.ToString)
            End Try


        Else
            Try
                Dim reader1 As TextReader = New StreamReader(MappingTableName)
                Dim line As String = ""
                Dim strArray() As String
                line = reader1.ReadLine
                While (Not (line Is Nothing))
                    strArray = line.Split(New Char() {":"c})
                    ' Same parsing, but with the left side as the key and the right side as the
                    ' value.
                    If strArray.Length > 1 AndAlso MappingTable.ContainsKey(strArray(0)) = False Then
                        MappingTable.Add(strArray(0), strArray(1))
                    End If

                    line = reader1.ReadLine
                End While
                reader1.Close()
                reader1 = Nothing
            Catch ex As IOException
                MsgBox(ex.ToString())
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Turns a string of four-digit hex groups into characters, one ChrW per group, so "0041" gives
    ''' "A" and "00410042" gives "AB". An empty string gives an empty result, and a non-hex group
    ''' throws, which the callers catch.
    ''' </summary>
    Private Function mstrTranslateFromHex(ByVal strSource) As String


        Dim strTarget As String
        Dim strDummy As String
        Dim i As Long
        Dim lng_strSource As Long

        strTarget = ""
        lng_strSource = Len(strSource)
        For i = 1 To lng_strSource Step 4

            strDummy = ChrW("&H" & Mid(strSource, i, 4))
            strTarget = strTarget & strDummy

        Next

        mstrTranslateFromHex = strTarget

    End Function

    Public Function Mapping(ByVal FileContents As String, ByVal MappingType As Boolean) As String

        Dim TargetText As String = ""
        ' True runs UnicodeToASCII, which also tries two-character keys; False runs
        ' ASCIIToUnicode, which looks up single characters only.
        If MappingType Then
            TargetText = UnicodeToASCII(FileContents)
        Else
            TargetText = ASCIIToUnicode(FileContents)

        End If
        Return TargetText
    End Function
    ''' <summary>
    ''' Pads the character's code to four uppercase hex digits so it matches the table keys: 'A'
    ''' (65) gives "41" and then "0041". A Char never needs more than four digits.
    ''' </summary>
    Public Function GetHex(ByVal LaoChar As Char) As String
        Dim hex2 As String
        hex2 = Hex(Convert.ToInt32(LaoChar))
        If hex2.Length = 3 Then
            Return "0" + hex2
        ElseIf hex2.Length = 2 Then
            Return "00" + hex2
        ElseIf hex2.Length = 1 Then
            Return "000" + hex2
        Else
            Return hex2
        End If
    End Function
#Region "UnicodeToASCII"
    Public Function UnicodeToASCII(ByVal FileContents As String) As String
        Dim i As Integer = 0
        Dim lao1, lao2 As Char
        Dim hex1, hex2 As String
        Dim Target1 As String
        Dim targetArray() As String
        Dim j As Integer
        Dim targetText As String = ""
        Dim c_Chars() As Char = FileContents.ToCharArray


        For i = 0 To c_Chars.Length - 1
            lao1 = c_Chars(i)
            If i < (c_Chars.Length - 1) Then
                lao2 = c_Chars(i + 1)
            Else
                ' With no following character, lao2 becomes Chr(0), so the pair key ends in
                ' "+0000".
                lao2 = Nothing
            End If
            hex1 = GetHex(lao1)
            hex2 = GetHex(lao2)
            Target1 = ""
            Try
                ' A key joining both codes, such as "0041+0042", is tried before the single code,
                ' so a pair entry wins over the first character's own entry.
                If MappingTable.ContainsKey(hex1 + "+" + hex2) = True Then
                    Target1 = MappingTable.Item(hex1 + "+" + hex2).ToString
                ElseIf MappingTable.ContainsKey(hex1) = True Then
                    Target1 = MappingTable.Item(hex1).ToString
                Else
                    Target1 = hex1
                End If


                ' A mapped value holding several codes joined by "+" is expanded group by group,
                ' and Continue For then skips the single translation below.
                If Target1.Contains("+") Then
                    targetArray = Target1.Split(New Char() {"+"c})
                    For j = 0 To targetArray.Length - 1
                        targetText = targetText + mstrTranslateFromHex(targetArray(j))

                    Next
                    Continue For
                End If


                targetText = targetText + mstrTranslateFromHex(Target1)

            Catch ex As Exception
                ' On a bad code the message box is shown, this character adds nothing to the
                ' output, and the loop carries on.
                MessageBox.Show("Error hex : " + hex1 + vbCrLf + ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Next
        Return targetText

    End Function
#End Region
#Region "ASCIIToUnicode"
    Public Function ASCIIToUnicode(ByVal FileContents As String) As String
        Dim targetText As String = ""
        Dim i As Integer = 0
        Dim lao1 As Char
        Dim Target1 As String
        Dim targetArray() As String
        Dim j As Integer
        Dim c_Chars() As Char = FileContents.ToCharArray
        For i = 0 To c_Chars.Length - 1
            lao1 = c_Chars(i)
            Dim hexTmp As String
            hexTmp = Hex(Convert.ToInt32(lao1))
            Dim hex1 As String
            ' Same four-digit padding as GetHex, done inline.
            If hexTmp.Length = 3 Then
                hex1 = "0" + hexTmp
            ElseIf hexTmp.Length = 2 Then
                hex1 = "00" + hexTmp
            ElseIf hexTmp.Length = 1 Then
                hex1 = "000" + hexTmp
            Else
                hex1 = hexTmp
            End If
            Try
                If MappingTable.ContainsKey(hex1) = True Then
                    ' The Object from the table is converted to String implicitly.
                    Target1 = MappingTable.Item(hex1)
                Else
                    Target1 = hex1
                End If


                ' Multi-code values expand as in UnicodeToASCII, so "0041+0042" appends "AB".
                If Target1.Contains("+") Then
                    targetArray = Target1.Split(New Char() {"+"c})
                    For j = 0 To targetArray.Length - 1
                        targetText = targetText + mstrTranslateFromHex(targetArray(j))
                    Next
                    Continue For
                End If

                targetText = targetText + mstrTranslateFromHex(Target1)

            Catch ex As Exception
                MessageBox.Show("Error hex : " + hex1 + vbCrLf + ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Next
        ' The output is built by string concatenation, one append per input character or per code
        ' group.
        Return targetText

    End Function
#End Region

End Class
