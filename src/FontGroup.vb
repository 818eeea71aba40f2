' Loads font entries from a text file into FontGroupTable and returns the numeric group stored for
' a font. LoadFontGroup must run first, because GetFontGroup only reads entries that the load
' added.
Imports System.IO


Public Class FontGroup
    Public FontGroupTable As Hashtable
    Public Sub New()
        FontGroupTable = New Hashtable
    End Sub

    Public Function LoadFontGroup() As Hashtable

        Dim fs1 = New FileStream("Mapping\FontType.dat", FileMode.Open, FileAccess.Read)
        Using reader1 = New StreamReader(fs1)
            While (reader1.Peek() <> -1)
                Dim strTemp As String
                strTemp = reader1.ReadLine()
                Dim strArray() As String
                strArray = strTemp.Split(New Char() {"="c})
                ' Only lines with exactly four "="-separated fields are read, and a "#" anywhere
                ' in the first field skips the line.
                If (strArray.Length = 4) Then
                    If (strArray(0).Contains("#")) Then
                        Continue While
                    End If
                    ' A line "A=B=C=3" stores key "A" with value "B_3", and GetFontGroup later
                    ' splits on "_" to get 3 back. Adding a key that is already present throws.
                    FontGroupTable.Add(strArray(0), strArray(1) + "_" + strArray(3))
                End If
            End While
        End Using

        Return FontGroupTable
    End Function

    Public Function GetFontGroup(ByVal SourceFont As String) As Integer
        Try


            Dim strTemp As String
            strTemp = FontGroupTable(SourceFont).ToString


            Dim FontNameArray() As String
            FontNameArray = strTemp.Split(New Char() {"_"c})

            Dim FontGroup As Integer

            FontGroup = Convert.ToInt16(FontNameArray(1))
            Return FontGroup
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


End Class
