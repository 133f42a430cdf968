' The window as the program shows it: Load, Move Files and Close.
Public Class FormTests

    ''' <summary>
    ''' Messages are pumped once after Show so the window is fully shown before a test reads its
    ''' controls.
    ''' </summary>
    Friend Shared Function Open() As frmRalvaTix
        Dim Form As New frmRalvaTix()
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    ' Clears Move Files, which is bound to the settings the next window starts from, and closes.
    Friend Shared Sub Shut(ByVal Form As frmRalvaTix)
        CType(Form.Controls("chkMoveFiles"), CheckBox).Checked = False
        Form.Close()
    End Sub

    ' Move Files clear: the destination box shows the source, read-only, its "..." button disabled.
    Private Shared Sub AssertDestinationLocked(ByVal Form As frmRalvaTix)
        Dim Destination = CType(Form.Controls("txtDestination"), TextBox)
        ' A locked destination must match the source text exactly.
        Assert.Equal(Form.Controls("txtSource").Text, Destination.Text)
        Assert.True(Destination.ReadOnly)
        Assert.False(Form.Controls("btnDestination").Enabled)
    End Sub

    <Fact>
    Public Sub WindowOpensWithBuildStepsGuidanceAndLockedDestination()
        Dim Form = Open()
        Try
            ' The build label must match exactly, while the step labels and log are checked only
            ' by how they start.
            Assert.Equal("Build -1.1.1.1", Form.Controls("lblBuild").Text)
            Assert.StartsWith("SOURCE: Choose the location", Form.Controls("lblStep01").Text)
            Assert.StartsWith("DESTINATION: If you would like", Form.Controls("lblStep02").Text)
            Assert.StartsWith("Please choose the Source and the Destination", Form.Controls("txtResults").Text)
            AssertDestinationLocked(Form)
        Finally
            Shut(Form)
        End Try
    End Sub

    <Fact>
    Public Sub MoveFilesUnlocksDestinationAndClearingPutsSourceBack()
        Dim Form = Open()
        Try
            Dim MoveFiles = CType(Form.Controls("chkMoveFiles"), CheckBox)
            Dim Destination = CType(Form.Controls("txtDestination"), TextBox)
            MoveFiles.Checked = True
            Assert.False(Destination.ReadOnly)
            Assert.True(Form.Controls("btnDestination").Enabled)
            ' A different destination is typed first, so clearing Move Files must replace it with
            ' the source rather than keep the typed value.
            Destination.Text = "elsewhere"
            MoveFiles.Checked = False
            AssertDestinationLocked(Form)
        Finally
            Shut(Form)
        End Try
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Dim Form = Open()
        ' Shut is not called here: the Close button disposes the window itself, and Move Files was
        ' never ticked, so there is no setting to clear.
        CType(Form.Controls("btnClose"), Button).PerformClick()
        Assert.True(Form.IsDisposed)
    End Sub
End Class
