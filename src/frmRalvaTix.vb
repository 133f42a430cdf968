''' <summary>
''' Renames the picture files in a source folder to their creation date and time, either in place or
''' by moving them to a destination folder. The folder buttons fill the two path boxes. The move
''' checkbox decides whether the destination box is editable or just mirrors the source. The run
''' button reads the source path, filters the files by extension and builds each new name from the
''' en-US text of the creation date. It then moves each file with a late-bound
''' Scripting.FileSystemObject and logs every outcome to the results box.
''' </summary>
Public Class frmRalvaTix
    'This program takes a source directory and either renames the file names and leaves 
    'them in place or renames the file names and moves them to a new directory.
    'The picture files are renamed with their date created time information.
    'This solves the problem where a bulk rename
    'cannot rename bursts or an array of pictures to include their time stamp.

    Const BUILD As String = "1.1.1.1"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnChooseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseSource.Click
        ' The dialog opens at the current path. Its result is not checked, so if the dialog is
        ' cancelled and SelectedPath keeps this preset value, the text box is rewritten with what
        ' it already held.
        BrowseFolder.SelectedPath = txtSource.Text
        BrowseFolder.ShowDialog()
        If BrowseFolder.SelectedPath <> "" Then
            txtSource.Text = BrowseFolder.SelectedPath
        End If
    End Sub
    Private Sub btnDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestination.Click
        ' Same pattern as the source button: the dialog starts at the current destination text.
        BrowseFolder.SelectedPath = txtDestination.Text
        BrowseFolder.ShowDialog()
        If BrowseFolder.SelectedPath <> "" Then
            txtDestination.Text = BrowseFolder.SelectedPath
        End If
    End Sub

    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click
        Dim strSource As String
        Dim strDestination As String
        Dim strFile As String
        Dim intDot, i, intFirstSlash, intFileCount, intLastSlash As Integer
        Dim strYear, strTime As String
        Dim strCreated As String
        Dim fso As Object
        Dim strExtension As String
        Dim strMonth As String
        Dim strDay As String
        Dim SourceFiles As Object
        Dim OneFile As Object
        Dim strPrefix As String
        Dim strNewPath As String

        strSource = txtSource.Text
        strDestination = txtDestination.Text
        ' When not moving, the destination is taken from txtSource rather than txtDestination. The
        ' mirrored destination box only copied the source at the moment the checkbox was cleared,
        ' so later source edits would not show there.
        If chkMoveFiles.CheckState = CheckState.Unchecked Then
            strDestination = txtSource.Text
        End If
        strPrefix = ""

        ' The FileSystemObject is late bound, so the calls made through fso, SourceFiles and
        ' OneFile are resolved at run time.
        fso = CreateObject("Scripting.FileSystemObject")
        ' A missing source folder leaves intFileCount at 0, which sends control to the "no files
        ' found" message below.
        If System.IO.Directory.Exists(strSource) Then
            SourceFiles = fso.GetFolder(strSource)
            intFileCount = SourceFiles.Files.Count
        End If
        i = 1
        ' One progress step per file, skipped files included, so the bar reaches Maximum after the
        ' last file.
        progFiler.Maximum = intFileCount
        progFiler.Value = 0

        If intFileCount > 0 Then
            txtResults.Text = txtResults.Text & "Total Files Found = " & intFileCount & vbCrLf
            For Each OneFile In SourceFiles.Files
                strFile = CStr(OneFile.Name)
                txtResults.Text = txtResults.Text & "File #" & i & " = " & strFile
                progFiler.Increment(1)
                i = i + 1
                ' A name counts as a picture when any of these texts appears anywhere in it,
                ' compared without regard to case, so "IMG_1.JPG" qualifies.
                If InStr(strFile, ".jpg", CompareMethod.Text) > 0 Or InStr(strFile, ".gif", CompareMethod.Text) Or InStr(strFile, ".tif", CompareMethod.Text) Or InStr(strFile, ".jpeg", CompareMethod.Text) Or InStr(strFile, ".tiff", CompareMethod.Text) Or InStr(strFile, ".raw", CompareMethod.Text) Then
                    strCreated = CDate(OneFile.DateCreated).ToString(Globalization.CultureInfo.GetCultureInfo("en-US"))
                    intDot = InStrRev(strFile, ".", , CompareMethod.Binary)
                    ' The extension is everything after the last dot, so "IMG_1.JPG" (length 9,
                    ' dot at 6) gives "JPG", keeping its original case.
                    strExtension = Strings.Right(strFile, Len(strFile) - intDot)
                    ' The created date is in the en-US text form, whatever the system's date format:
                    ' month/day/four-digit-year followed by a space and the time.
                    intLastSlash = InStrRev(strCreated, "/")
                    ' With "3/7/2015 9:05:12 AM", intLastSlash is 4, so the four characters from
                    ' position 5 give "2015".
                    strYear = Mid(strCreated, intLastSlash + 1, 4)

                    intFirstSlash = InStr(strCreated, "/")
                    ' With intFirstSlash = 2, the month is "3" and is padded to "03".
                    strMonth = Strings.Left(strCreated, intFirstSlash - 1)
                    If Len(strMonth) < 2 Then strMonth = "0" & strMonth
                    ' The day runs between the two slashes, Mid(s, 3, 4 - 2 - 1) = "7", padded to
                    ' "07".
                    strDay = Mid(strCreated, (intFirstSlash + 1), (intLastSlash - intFirstSlash - 1))
                    If Len(strDay) < 2 Then strDay = "0" & strDay
                    ' Time part is everything after the year and its space. "3/7/2015 9:05:12 AM" is 19
                    ' long and intLastSlash = 4, so 19 - 4 - 5 = 10 characters gives "9:05:12 AM".
                    strTime = Strings.Right(strCreated, (Len(strCreated) - intLastSlash - 5))
                    ' Colons are not allowed in Windows file names, so "9:05:12 AM" becomes
                    ' "9_05_12 AM".
                    strTime = Replace(strTime, ":", "_")
                    ' Example result: "<destination>\2015 03 07 9_05_12 AM.JPG". Two pictures
                    ' created in the same second produce the same name.
                    strNewPath = strDestination & "\" & strPrefix & strYear & " " & strMonth & " " & strDay & " " & strTime & "." & strExtension


                    ' An existing target is checked first, so the second of two same-second
                    ' pictures is skipped rather than overwritten. A missing destination folder is
                    ' reported only when the name is free.
                    If System.IO.File.Exists(strNewPath) Then
                        txtResults.Text = txtResults.Text & " -SKIPPED (Already Exists)" & vbCrLf
                    ElseIf Not System.IO.Directory.Exists(strDestination) Then
                        txtResults.Text = txtResults.Text & " -SKIPPED (Destination Not Found)" & vbCrLf
                    Else
                        ' Move renames in place when the destination equals the source folder, and
                        ' relocates the file otherwise.
                        OneFile.Move(strNewPath)
                        txtResults.Text = txtResults.Text & " -COMPLETE" & vbCrLf
                    End If
                Else
                    txtResults.Text = txtResults.Text & " -SKIPPED (Not a Picture)" & vbCrLf
                End If
            Next
        Else
            txtResults.Text = txtResults.Text & "There were no files found. Please Check your source folder and try running again." & vbCrLf
        End If
        txtResults.Text = txtResults.Text & "Thanks For Using... " & vbCrLf
        txtResults.Text = txtResults.Text & "This software is Freeware and does not contain spyware" & vbCrLf
        txtResults.Text = txtResults.Text & "Any Comments, Jane Doe (jane.doe@mail.example)" & vbCrLf
        txtResults.Text = txtResults.Text & "http://www.photofiler.example" & vbCrLf
    End Sub

    Private Sub frmRalvaTix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends the build constant to whatever text the label was given in the designer.
        lblBuild.Text = lblBuild.Text & BUILD
        lblStep01.Text = "SOURCE: Choose the location of the Picture files you would like renamed." & vbCrLf
        lblStep01.Text = lblStep01.Text & "                      The files will be renamed based on the created date and time" & vbCrLf
        lblStep02.Text = "DESTINATION: If you would like the file renamed and moved select the " & vbCrLf
        lblStep02.Text = lblStep02.Text & "                            checkbox and choose the destination" & vbCrLf

        ' Applies the unchecked-mode lock at start-up, since CheckedChanged only fires on a later
        ' change.
        If chkMoveFiles.CheckState = CheckState.Unchecked Then
            txtDestination.Text = txtSource.Text
            txtDestination.ReadOnly = True
            btnDestination.Enabled = False

        End If
        txtResults.Text = "Please choose the Source and the Destination folders then press the Run Filer button" & vbCrLf
        txtResults.Text = txtResults.Text & "* Warning: If you choose a destination directory all  " & vbCrLf
        txtResults.Text = txtResults.Text & "                     the files will be deleted from source folder." & vbCrLf

    End Sub

    Private Sub chkMoveFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveFiles.CheckedChanged
        ' Static keeps the last user-chosen destination across toggles. It is empty until the box
        ' has first been unchecked, so the first check leaves the current text in place.
        Static TempDest As String
        If chkMoveFiles.CheckState = CheckState.Checked Then
            If TempDest <> "" Then txtDestination.Text = TempDest
            txtDestination.ReadOnly = False
            btnDestination.Enabled = True
        End If
        If chkMoveFiles.CheckState = CheckState.Unchecked Then
            ' Saves the user's destination before overwriting it with the source, so checking the
            ' box again restores it.
            TempDest = txtDestination.Text
            txtDestination.Text = txtSource.Text
            txtDestination.ReadOnly = True
            btnDestination.Enabled = False
        End If
    End Sub
End Class
