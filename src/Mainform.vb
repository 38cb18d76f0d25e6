Imports System.IO

Public Class Mainform
    'Settings file with extension and folder name (blank if not needed)
    Dim FileName As String = "system.xml"
    Dim endString As String = """ />"
    'Document folder for Settings folder
    Dim sDir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Rockstar Games\Red Dead Redemption 2\Settings"
    'Setting folder path and full setting file path (leave this as is)
    Dim parentPath As String = ""
    Dim FilePath As String = ""
    'Setting file data and modified setting file data (leave this as is)
    Dim cfgFileData As String = ""
    Dim cfgFileDataNew As String = ""

    ''' <summary>
    ''' FindString ends with the opening quote, so the value starts right after it and endString
    ''' closes it.
    ''' </summary>
    Dim sharpenIntensityt As New RDR2Setting("<sharpenIntensity value=""", "1.000000", "3.800000",
                                "", "", New List(Of String), New Dictionary(Of String, String))
    Private Sub Mainform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'get folder path to settings file
        'if statement to get folder path to settings file
        'locate setting file path (system.xml)/getting setting file path
        parentPath = ReturnOnePath(FileName, sDir)
        ' If no folder was found, FilePath stays "" and both loading and saving are skipped.
        If My.Computer.FileSystem.DirectoryExists(parentPath) Then
            ' With an exact file name there is at most one match, so this is the full path or "".
            FilePath = DirSearchFile(parentPath, FileName)
        End If

        ' if statement to check for setting file, and opens file for processing
        If FilePath <> "" Then
            ' Only "txt", "cfg" and "xml" read the file. Any other string leaves cfgFileData
            ' unchanged.
            OpenFile(FilePath, "xml")
            ' The file is read only once, here. Each save rewrites this in-memory copy, so changes
            ' made to the file after launch are overwritten.
            sharpenIntensityt.Store = ReturnScope(cfgFileData, sharpenIntensityt.FindString, endString)
            LoadStore()
        End If
    End Sub

    Function LoadStore()
        tbSharpenIntensity.Text = sharpenIntensityt.Store
        ' The stored text is read as a number with a dot, whatever the culture, and scaled by 10 to
        ' fit the slider's 0 to 50 range. For example, "1.750000" gives 17.5, which becomes 18 as
        ' the Integer Value. Any value above 5.0 puts the slider at its end.
        trackbarSharpenIntensity.Value = Math.Min(Val(sharpenIntensityt.Store) * 10, trackbarSharpenIntensity.Maximum)
    End Function


    Public Function ReturnOnePath(fileName As String, rootFolderPath As String)
        Dim foundPaths As List(Of String) = FindFilePathsByFileName(fileName, sDir)
        Dim anyPath As String = ""

        For Each path As String In foundPaths
            If Not path.Contains("backup") Then
                ' Cuts off the backslash and file name to leave the folder. Paths containing
                ' "backup" (case-sensitive) are skipped, the last remaining match wins, and the
                ' result is "" if none is left.
                anyPath = path.Substring(0, path.Length - fileName.Length - 1)
            End If
        Next

        Return anyPath

    End Function

    Private Function FindFilePathsByFileName(fileName As String, rootFolderPath As String) As List(Of String)
        Dim filePaths As New List(Of String)

        Try
            Dim filePath As String = Path.Combine(rootFolderPath, fileName)

            If File.Exists(filePath) Then
                filePaths.Add(filePath)
            End If

            ' Errors are swallowed, so an unreadable or missing folder adds no paths.
            For Each subfolderPath As String In Directory.EnumerateDirectories(rootFolderPath)
                filePaths.AddRange(FindFilePathsByFileName(fileName, subfolderPath))
            Next
        Catch ex As Exception
            ' Handle any exceptions that occur during directory traversal.
        End Try

        Return filePaths
    End Function

    Function DirSearchFile(sDir As String, FileName As String)
        DirSearchFile = ""
        If Directory.Exists(sDir) Then
            For Each F1 As String In My.Computer.FileSystem.GetFiles(sDir, FileIO.SearchOption.SearchTopLevelOnly, FileName)
                DirSearchFile &= F1
            Next
        End If
    End Function

    Function OpenFile(FilePath As String, fileString As String)
        'file existence checks, if true then opens file and reads it into cfgFileData
        If CheckFileExists(FilePath) = True Then
            'if statement if fileString = "txt"
            If fileString = "txt" Then
                Dim objreader1 As New System.IO.StreamReader(FilePath)
                cfgFileData = objreader1.ReadToEnd
                objreader1.Close()
                'if statement if fileString = "cfg"
            ElseIf fileString = "cfg" Then
                Dim objreader1 As New System.IO.StreamReader(FilePath)
                cfgFileData = objreader1.ReadToEnd
                objreader1.Close()
            ElseIf fileString = "xml" Then
                Dim objreader1 As New System.IO.StreamReader(FilePath)
                cfgFileData = objreader1.ReadToEnd
                objreader1.Close()
            Else
            End If
        Else
            MsgBox(FilePath & " file does not exist!")
        End If

    End Function

    Function CheckFileExists(FilePath As String)
        Dim strFilename As String = ""
        Dim returnvalue As Boolean = False
        strFilename = Dir(FilePath, FileAttribute.Normal)
        If strFilename = "" Then
            returnvalue = False
        Else
            returnvalue = True
        End If
        Return returnvalue
    End Function

    Function removereadonly(FilePath As String)
        Dim myFileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(FilePath)
        myFileInfo.IsReadOnly = False
        myFileInfo.Attributes = myFileInfo.Attributes
    End Function

    Function addreadonly(FilePath As String)
        Dim myFileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(FilePath)
        myFileInfo.IsReadOnly = True
        myFileInfo.Attributes = myFileInfo.Attributes
    End Function

    Function ReturnScope(filedata As String, findstring1 As String, findstring2 As String)
        'setting string
        Dim settingstring As String = ""
        If filedata.IndexOf(findstring1) = -1 Then Return settingstring
        ' Takes the text between the first findstring1 and the next findstring2 after it. For
        ' example, <sharpenIntensity value="1.000000" /> gives "1.000000".
        settingstring = filedata.Substring(filedata.IndexOf(findstring1) + findstring1.Length,
            filedata.IndexOf(findstring2, filedata.IndexOf(findstring1)) - (filedata.IndexOf(findstring1) + findstring1.Length))

        Return settingstring
    End Function

    Function SaveScopeConfig(ByRef filedata As String, ws As RDR2Setting, rb As String, findstring1 As String, findstring2 As String)
        Dim before As String = filedata.Substring(0, filedata.IndexOf(findstring1))
        Dim after As String = filedata.Substring(filedata.IndexOf(findstring2, filedata.IndexOf(findstring1)))
        Dim middle As String = ws.FindString & rb
        cfgFileDataNew = before & middle & after
        cfgFileData = cfgFileDataNew
    End Function

    Function SaveScopeTB(ByRef filedata As String, a As RDR2Setting, atb As TextBox, findstring1 As String, findstring2 As String)
        If filedata.IndexOf(findstring1) = -1 Then Exit Function
        Dim before As String = filedata.Substring(0, filedata.IndexOf(findstring1))
        ' Keeps everything before the tag and everything from endString onward, so only the value
        ' text is replaced. Only the first match of findstring1 is changed.
        Dim after As String = filedata.Substring(filedata.IndexOf(findstring2, filedata.IndexOf(findstring1)))
        Dim middle As String = a.FindString & atb.Text
        cfgFileDataNew = before & middle & after
        ' The result goes to the cfgFileData field. The filedata argument is only read.
        cfgFileData = cfgFileDataNew
    End Function

    Private Sub trackbarSharpenIntensity_Scroll(sender As Object, e As EventArgs) Handles trackbarSharpenIntensity.Scroll
        Dim shrpIntense As Double = trackbarSharpenIntensity.Value / 10
        ' The slider's 0 to 50 maps to 0.0 to 5.0 in 0.1 steps. The rightmost 0 in the format
        ' forces six decimals, so 17 gives "1.700000". The decimal separator is always a dot, as in
        ' the settings file.
        tbSharpenIntensity.Text = shrpIntense.ToString("0.#00000", Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click

        'dim settings file path
        If FilePath <> "" Then
            ' Only a plain number with a dot, as the settings file holds it, is written.
            If Not Double.TryParse(tbSharpenIntensity.Text, Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, Nothing) Then
                MsgBox(tbSharpenIntensity.Text & " is not a number.")
                Exit Sub
            End If
            SaveScopeTB(cfgFileData, sharpenIntensityt, tbSharpenIntensity, sharpenIntensityt.FindString, endString)

            If cfgFileData <> "" Then
                'remove read only, write text string to file, add read only
                removereadonly(FilePath)
                ' The read-only flag has to be cleared first, because opening a read-only file for
                ' writing throws.
                Dim objwriter As New System.IO.StreamWriter(FilePath)
                objwriter.Write(cfgFileData)
                objwriter.Close()
                addreadonly(FilePath)
            Else
                MsgBox("Textbox is empty. Click Output button first.")
            End If
        Else
            MsgBox(FileName & " not found.")
        End If
    End Sub

    Private Sub DefaultToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefaultToolStripMenuItem.Click
        tbSharpenIntensity.Text = sharpenIntensityt.DefaultStore
        trackbarSharpenIntensity.Value = Val(sharpenIntensityt.DefaultStore) * 10
    End Sub

    Private Sub RecommendedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecommendedToolStripMenuItem.Click
        tbSharpenIntensity.Text = sharpenIntensityt.UltraStore
        ' "3.800000" gives 38, inside the slider's maximum of 50.
        trackbarSharpenIntensity.Value = Val(sharpenIntensityt.UltraStore) * 10
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        MessageBox.Show("Change from ""1.000000"" to add more TAA sharpening than is possible through the in-game menu. 1.75-2.00 is the optimal range before artifacts become more prominent.")
    End Sub

    Private Sub llFTT_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llFTT.LinkClicked
        Process.Start("https://videos.example/channel/sample")
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Process.Start("https://samplesite.example/buy-a-coffee/")
    End Sub

    Public Class RDR2Setting
        Public Property FindString As String
        Public Property DefaultStore As String
        Public Property UltraStore As String
        Public Property LowStore As String
        Public Property Store As String
        Public Property StoreList As List(Of String)
        Public Property StoreDict As Dictionary(Of String, String)

        Public Sub New(newFindString As String, newDefaultStore As String, newUltraStore As String, newLowStore As String, newStore As String, newStoreList As List(Of String), newStoreDict As Dictionary(Of String, String))
            Me.FindString = newFindString
            Me.DefaultStore = newDefaultStore
            Me.UltraStore = newUltraStore
            Me.LowStore = newLowStore
            Me.Store = newStore
            Me.StoreList = newStoreList
            Me.StoreDict = newStoreDict
        End Sub
    End Class
End Class
