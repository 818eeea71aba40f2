' Lets the user pick a conversion direction, a source font and, for the Unicode direction, a
' target font, then choose a file and convert it. FontGroups is loaded once at startup and feeds
' both font lists, which AsciiSelection and UnicodeSelection rebuild whenever the direction
' changes. Browsing checks the selections before the file dialog opens, and setting the path text
' enables Convert through FilePathTb_TextChanged. FileOperation builds a map path from the font
' group's number, has myMapper load that table, reads the source in an encoding chosen by
' direction, maps the text and writes the result as UTF-8 beside the source. LoadFontGroups must
' run before either selection routine, since both enumerate FontGroups.
Imports System.IO
Imports System.Text

Public Class formMain
   ''' <summary>
   ''' Keys are font-group names shown in the lists; in the Unicode direction each value's text
   ''' before its first underscore is used as a source font name.
   ''' </summary>
   Dim FontGroups As Hashtable    'It will contain a list of all fonts
   Dim MyFontGroup As New FontGroup   'Reads each font's map number from Mapping\FontType.dat
   Dim SourceFilePath As String     'Path of the file that to be converted

#Region " Conversion Methods "
#Region "Create My objects"
   ''' <summary>
   ''' One mapper serves every conversion; FileOperation loads a fresh table into it before each
   ''' mapping.
   ''' </summary>
   Dim myMapper As New Mapper
#End Region

#Region "Prepare Application's Objects"

   ''' <summary>
   ''' AsciiSelection fills the font list before FormLoadEvent resets the buttons, so the form opens
   ''' in the ASCII direction with fonts ready to choose.
   ''' </summary>
   Private Sub formMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      LoadFontGroups()
      AsciiSelection()
      FormLoadEvent()
   End Sub

#End Region

#Region "UniHex to Unicode Conversion"
   ''' <summary>
   ''' Reads the source four hex digits at a time and turns each group into one character, so
   ''' "0041004C" becomes "A" then "L"; a shorter last group is still parsed, and a group that is
   ''' not hex makes CInt throw.
   ''' </summary>
   Private Function mstrTranslateFromHex(ByVal strSource As Object) As String
      Dim intPtr As Long
      Dim mstrResultText, strTempText As String

      mstrResultText = ""

      For intPtr = 1 To Len(strSource) Step 4

         ' The "&H" prefix makes CInt read the four digits as hexadecimal, so "0E81" gives 3713
         ' before ChrW makes a character of it.
         strTempText = ChrW(CInt("&H" & Mid(strSource, intPtr, 4)))

         mstrResultText = mstrResultText & strTempText

      Next


      mstrTranslateFromHex = mstrResultText
   End Function

#End Region
#End Region

#Region "Custome Methods"
   'Form Loading Event
   Private Sub FormLoadEvent()
      ' Clearing the path fires TextChanged while SaveAsBtn may still be enabled, so ConvertBtn is
      ' also disabled explicitly at the end.
      FilePathTb.Text = ""
      SelectFileBtn.Visible = True
      SelectFileBtn.Enabled = True
      AsciiRB.Checked = True
      UnicodeRB.Checked = False
      TargetFontLabel.Visible = False
      ListFontCB.Visible = True
      SaveAsBtn.Enabled = False
      ConvertBtn.Enabled = False
   End Sub

   Public Sub LoadFontGroups()
      FontGroups = MyFontGroup.LoadFontGroup()
   End Sub

   Private Sub AsciiRB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AsciiRB.Click
      AsciiSelection()
   End Sub

   Private Sub AsciiSelection()
      SelectFileBtn.Visible = True
      SelectFileBtn.Enabled = True
      ListFontCB.Visible = True
      ' The list is rebuilt from FontGroups on every switch, so entries from the other direction
      ' do not remain. The path is cleared too, so Convert waits until Browse has checked the fonts.
      ListFontCB.Items.Clear()
      ListFontCB.Text = ""
      FilePathTb.Text = ""
      DesiredFontCB.Visible = False
      TargetFontLabel.Visible = False
      ' Entries come out in Hashtable order, which is neither insertion nor alphabetical order, so
      ' the list order can differ from the data file.
      Dim mEnumFontGroups As IDictionaryEnumerator = FontGroups.GetEnumerator
      Dim Name As String
      While mEnumFontGroups.MoveNext
         Name = CType(mEnumFontGroups.Key, String)    'Name of Font Group
         ListFontCB.Items.Add(Name)
      End While
   End Sub

   Private Sub UnicodeRB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnicodeRB.Click
      UnicodeSelection()
   End Sub

   Private Sub UnicodeSelection()
      ListFontCB.Visible = True
      TargetFontLabel.Visible = True
      Dim mEnumFontGroups As IDictionaryEnumerator = FontGroups.GetEnumerator
      Dim Name, Value As String
      ListFontCB.Items.Clear()
      ListFontCB.Text = ""
      FilePathTb.Text = ""
      DesiredFontCB.Visible = True
      DesiredFontCB.Items.Clear()
      While mEnumFontGroups.MoveNext
         Name = CType(mEnumFontGroups.Key, String)    'Name of Font Group
         Value = CType(mEnumFontGroups.Value, String) 'Applicable Map
         ' A value with no underscore yields a one-element array, so split(0) is the whole value.
         Dim split() As String = Value.Split("_"c)

         ' Several groups can share a prefix; removing before adding keeps one entry per prefix,
         ' so values "A_1" and "A_2" leave a single "A", moved to the end of the list.
         ListFontCB.Items.Remove(split(0))
         ListFontCB.Items.Add(split(0))
         DesiredFontCB.Items.Add(Name)
      End While
   End Sub

   Private Sub SelectFileBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectFileBtn.Click
      BrowseopenFile()
   End Sub

   Private Sub BrowseopenFile()
      ' Both sides of the Or require a source font, so the direction only decides which message is
      ' shown when the font is missing.
      If ((AsciiRB.Checked = True) And (ListFontCB.SelectedIndex <> -1)) Or ((UnicodeRB.Checked = True) And (ListFontCB.SelectedIndex <> -1)) Then
         If (UnicodeRB.Checked = True) And (DesiredFontCB.SelectedIndex = -1) Then
            MessageBox.Show("Please select the Target Font!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
         Else
            openFile()
         End If
      ElseIf (AsciiRB.Checked = False) And (UnicodeRB.Checked = False) Then
         MessageBox.Show("Please Select Type to conversion!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
      Else
         MessageBox.Show("Please Select Source Font!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
      End If
   End Sub

   Public Sub FileOperation()
      Dim mConvertedText, mSourceText, FullFilePath, FileName, MapFolder As String
      Dim MapIndex As Integer
      Dim IndexString, Ext As String
      Dim mFileStream As FileStream
      Dim IsUnicode As Boolean
      Dim DesiredSourceFont, DesiredTargetFont As String

      DesiredSourceFont = ListFontCB.Text    'Get value from Source Font ComboBox
      DesiredTargetFont = ""
      If DesiredFontCB.Text = "" Then
      Else
         DesiredTargetFont = DesiredFontCB.Text   'Get Value from Target Font ComboBox
      End If

      SourceFilePath = FilePathTb.Text          'Get Full file Path
      IsUnicode = UnicodeRB.Checked         'Get Type value

      ' ASCII conversions take the map number from the source group, Unicode conversions from the
      ' target group; SelectedItem must not be Nothing, which Browse enforces before a path can be
      ' set.
      If AsciiRB.Checked Then
         MapIndex = MyFontGroup.GetFontGroup(ListFontCB.SelectedItem.ToString)
      Else
         MapIndex = MyFontGroup.GetFontGroup(DesiredFontCB.SelectedItem.ToString)
      End If

      MapFolder = "Mapping\"
      Ext = ".map"
      IndexString = Convert.ToString(MapIndex)
      ' A map number of 3 gives "Mapping\3.map", a relative path resolved against the current
      ' working directory.
      FullFilePath = MapFolder + IndexString + Ext
      myMapper.LoadMappingTable(FullFilePath, IsUnicode)

      mSourceText = ReadFile(IsUnicode, SourceFilePath)      'Read Source File
      mConvertedText = myMapper.Mapping(mSourceText, IsUnicode)
      FileName = System.IO.Path.GetFileNameWithoutExtension(SourceFilePath)
      ' "C:\docs\in.txt" is written to "C:\docs\in_Converted.txt"; FileMode.Create overwrites any
      ' earlier output of the same name.
      mFileStream = New FileStream(Path.GetDirectoryName(SourceFilePath) + "\" + FileName + "_Converted" + Path.GetExtension(SourceFilePath), FileMode.Create)
      ' The output is UTF-8 in both directions, whatever encoding the source was read with.
      Dim mStreamWriter As New StreamWriter(mFileStream, Encoding.UTF8)
      mStreamWriter.Write(mConvertedText)
      mStreamWriter.Flush()
      mStreamWriter.Close()
      mFileStream.Close()
   End Sub

   ''' <summary>
   ''' In the ASCII direction the text is read with Encoding.Default, the system ANSI code page, so
   ''' each legacy byte arrives as the character that code page assigns it before mapping.
   ''' </summary>
   Public Function ReadFile(ByVal IsUnicode As Boolean, ByVal FilePath As String) As String
      Dim mResult As String = ""
      Dim mFileStream As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
      If IsUnicode Then
         'Create a stream reader based on the file stream
         Dim mStreamReader As New StreamReader(mFileStream, Encoding.UTF8)
         ' The whole text is read with its line breaks, which no map holds, so they pass through.
         mResult = mStreamReader.ReadToEnd
      Else
         Dim mStreamReader As New StreamReader(mFileStream, Encoding.Default)
         mResult = mStreamReader.ReadToEnd
      End If

      ' Closing the FileStream ends the read; the StreamReader itself is not closed separately.
      mFileStream.Close()
      Return mResult
   End Function

   Private Sub ConvertBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConvertBtn.Click
      ' An exception thrown in FileOperation is not caught here, so the path reset and the success
      ' message run only after a completed conversion.
      FileOperation()
      ' Clearing the path fires FilePathTb_TextChanged, which disables ConvertBtn until a path is
      ' chosen again.
      FilePathTb.Text = ""
      MessageBox.Show("The File Has Been Converted Successfully!", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
   End Sub

   Private Sub SaveAsBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsBtn.Click
      saveFile()
   End Sub

   Private Sub HelpBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      FormHelp.Show()
   End Sub

   Private Sub ExitBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      quitApp()
   End Sub

   Private Sub quitApp()
      ' Confirmation is asked only when both a font and a path are set; otherwise the form closes
      ' at once.
      If (ListFontCB.Text <> "") And (FilePathTb.Text <> "") Then
         Dim Answer As DialogResult
         Answer = MessageBox.Show("Are you sure you want to quit Lao Encoding Converter?", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
         If Answer = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
         End If
      Else
         Me.Close()
      End If
   End Sub

   Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
      quitApp()
   End Sub

   Private Sub openFile()
      Try
         Dim filePath As String

         Dim openDialog As New OpenFileDialog()

         Dim Answer As DialogResult = openDialog.ShowDialog
         ' Any result other than Cancel is taken as a chosen file.
         If Answer = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

         filePath = openDialog.FileName

         ' Setting the path fires FilePathTb_TextChanged, which enables Convert while SaveAsBtn is
         ' disabled.
         FilePathTb.Text = filePath
      Catch ex As Exception
         MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Private Sub saveFile()
      Try
         Dim filePath As String

         Dim saveDialog As New SaveFileDialog()
         saveDialog.Filter = "Text Document(*.txt)|*.txt"
         Dim Answer As System.Windows.Forms.DialogResult = saveDialog.ShowDialog
         If Answer = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

         filePath = saveDialog.FileName

         ' The chosen name is only put in the path box, the same one that holds the source path;
         ' nothing is written to disk here.
         FilePathTb.Text = filePath
      Catch ex As Exception
         MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Private Sub OpenMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
      BrowseopenFile()
   End Sub

   Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
      FormAbout.ShowDialog()
   End Sub

   Private Sub ContentMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentMenuItem.Click
      FormHelp.Show()
   End Sub

   Private Sub FilePathTb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilePathTb.TextChanged
      ' Convert is enabled only while a path is present and SaveAsBtn is disabled; an empty path
      ' always disables it.
      If (FilePathTb.Text <> "") And (SaveAsBtn.Enabled = False) Then
         ConvertBtn.Enabled = True
      Else
         ConvertBtn.Enabled = False
      End If
   End Sub

   Private Sub SaveBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      SaveConvertedToFile()
   End Sub

#Region " Saving "

   Private Sub SaveConvertedToFile()

   End Sub
#End Region

   Private Sub SaveAsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      saveFile()
   End Sub

   Private Sub SaveMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      SaveConvertedToFile()
   End Sub

#End Region

   Private Sub ASCIIToUnicodeMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      AsciiSelection()
   End Sub

   Private Sub UnicodeToASCIIMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      UnicodeSelection()
   End Sub

   Private Sub ResetOperationMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' AsciiSelection refills the ASCII list first, then FormLoadEvent checks AsciiRB and resets
      ' the buttons so the form matches that list.
      AsciiSelection()
      FormLoadEvent()
   End Sub

   Private Sub ResetBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
      AsciiSelection()
      FormLoadEvent()
   End Sub

End Class
