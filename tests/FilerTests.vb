' Run Filer through the window as the program shows it: rename in place, move, empty or missing folders.
Public Class FilerTests

    ''' <summary>
    ''' Each call makes a new, randomly named folder under the temp path, so tests never share
    ''' files, and returns its full path.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ' Writes a file whose time Mono reports as its creation time.
    Private Shared Sub Picture(ByVal Folder As String, ByVal Name As String, ByVal Created As Date)
        File.WriteAllText(Path.Combine(Folder, Name), Name)
        ' The time is set after the write, because writing the content stamps the file with the
        ' current time.
        File.SetLastWriteTime(Path.Combine(Folder, Name), Created)
    End Sub

    ' Presses Run Filer on the source folder, moving into the destination when one is given,
    ' with the system's date format pinned to the culture given; returns the log.
    Private Shared Function RunFiler(ByVal Source As String, Optional ByVal Destination As String = Nothing,
                                     Optional ByVal CultureName As String = "en-US") As String
        ' The culture is saved so that the Finally block can put it back for later tests, even if
        ' the click throws.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(CultureName)
        ' The window is opened only after the culture is pinned, so it is created and run under
        ' that culture.
        Dim Form = FormTests.Open()
        Try
            Form.Controls("txtSource").Text = Source
            If Destination IsNot Nothing Then
                ' Move Files is ticked before the destination is typed, because while it is clear
                ' the destination box is read-only and mirrors the source.
                CType(Form.Controls("chkMoveFiles"), CheckBox).Checked = True
                Form.Controls("txtDestination").Text = Destination
            End If
            CType(Form.Controls("btnFile"), Button).PerformClick()
            ' The log is read before Shut closes the window.
            Return Form.Controls("txtResults").Text
        Finally
            FormTests.Shut(Form)
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Function

    <Fact>
    Public Sub RenamesPicturesInPlaceAndSkipsOtherFiles()
        Dim Source = NewFolder()
        ' The expected name is traced from 3/7/2015 9:05:12 AM to "2015 03 07 9_05_12 AM.jpg":
        ' year, padded month and padded day are joined by spaces, the hour is unpadded with colons
        ' made underscores, and the extension keeps its case, as b.TIF shows.
        Picture(Source, "a.jpg", #3/7/2015 9:05:12 AM#)
        Picture(Source, "b.TIF", #11/23/2016 2:30:00 PM#)
        ' A text file with the same time shows that only picture extensions are renamed, yet it
        ' still counts in "Total Files Found = 3".
        Picture(Source, "notes.txt", #3/7/2015 9:05:12 AM#)

        Dim Log = RunFiler(Source)

        ' The names are sorted so the check does not depend on the order GetFiles returns them in.
        Assert.Equal({"2015 03 07 9_05_12 AM.jpg", "2016 11 23 2_30_00 PM.TIF", "notes.txt"},
                     Directory.GetFiles(Source).Select(AddressOf Path.GetFileName).OrderBy(Function(Name) Name))
        Assert.Contains("Total Files Found = 3", Log)
        Assert.Contains("-COMPLETE", Log)
        Assert.Contains("notes.txt -SKIPPED (Not a Picture)", Log)
        Directory.Delete(Source, True)

        ' A date format with dots, as in de-DE, gives the same name.
        Source = NewFolder()
        Picture(Source, "c.jpg", #3/7/2015 9:05:12 AM#)
        ' Under de-DE the name still uses spaces and a 12-hour AM, so it does not follow the
        ' culture's date format.
        RunFiler(Source, CultureName:="de-DE")
        Assert.True(File.Exists(Path.Combine(Source, "2015 03 07 9_05_12 AM.jpg")))
        Directory.Delete(Source, True)
    End Sub

    <Fact>
    Public Sub MovesPicturesRenamedButNeverOverAnExistingFile()
        Dim Source = NewFolder()
        Dim Destination = NewFolder()
        Picture(Source, "a.jpg", #3/7/2015 9:05:12 AM#)
        Picture(Source, "b.gif", #11/23/2016 2:30:00 PM#)
        ' A file already holding b.gif's would-be name must keep its content, and b.gif must stay
        ' in the source.
        File.WriteAllText(Path.Combine(Destination, "2016 11 23 2_30_00 PM.gif"), "kept")

        Dim Log = RunFiler(Source, Destination)

        Assert.True(File.Exists(Path.Combine(Destination, "2015 03 07 9_05_12 AM.jpg")))
        ' a.jpg is moved, not copied, so it is gone from the source.
        Assert.False(File.Exists(Path.Combine(Source, "a.jpg")))
        Assert.True(File.Exists(Path.Combine(Source, "b.gif")))
        Assert.Equal("kept", File.ReadAllText(Path.Combine(Destination, "2016 11 23 2_30_00 PM.gif")))
        Assert.Contains("b.gif -SKIPPED (Already Exists)", Log)
        Directory.Delete(Source, True)
        Directory.Delete(Destination, True)
    End Sub

    <Fact>
    Public Sub EmptyOrMissingFoldersAreReported()
        Dim Source = NewFolder()
        Assert.Contains("There were no files found", RunFiler(Source))
        ' A folder that does not exist gets the same message as an empty one.
        Assert.Contains("There were no files found", RunFiler(Path.Combine(Source, "missing")))

        Picture(Source, "a.jpg", #3/7/2015 9:05:12 AM#)
        ' With a missing destination, the picture is left where it is and gets a skip line of its
        ' own.
        Assert.Contains("a.jpg -SKIPPED (Destination Not Found)", RunFiler(Source, Path.Combine(Source, "missing")))
        Assert.True(File.Exists(Path.Combine(Source, "a.jpg")))
        Directory.Delete(Source, True)
    End Sub
End Class
