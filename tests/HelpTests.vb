''' <summary>
''' Opens the help and licence windows from the Help menu and checks that each shows its text file
''' from the working directory unchanged. Without the guide file, Help Info raises an alert and
''' opens no window.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub HelpInfoShowsTheGuideAsLines()
        Using h As New Harness()
            h.Menu("Help", "Help Info")
            Dim help As FormH = Application.OpenForms.OfType(Of FormH).Single()
            Dim box As TextBox = CType(help.Controls("HelpBox"), TextBox)
            Assert.Equal(IO.File.ReadAllText("WW-user_guide.txt"), box.Text)
            Assert.Equal("WORD WORLD - USER GUIDE", box.Lines(0))
            Assert.True(box.Lines.Length > 20)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseShowsTheLicence()
        Using h As New Harness()
            h.Menu("Help", "License")
            Dim lic As FormL = Application.OpenForms.OfType(Of FormL).Single()
            Dim box As RichTextBox = CType(lic.Controls("LicenseTextBox"), RichTextBox)
            ' Both sides are reduced to LF line endings, so the check holds however the box stores
            ' line breaks.
            Assert.Equal(IO.File.ReadAllText("BranoBex-EULA.txt").Replace(vbCrLf, vbLf), box.Text.Replace(vbCrLf, vbLf))
        End Using
    End Sub

    <Fact>
    Public Sub HelpInfoWithoutTheGuideShowsAlertAndNoWindow()
        Using h As New Harness(Harness.EmptyDir())
            ' Starting in an empty folder also raises a file error, so the list is cleared and
            ' only the help alert is checked.
            h.Boxes.Clear()
            h.Menu("Help", "Help Info")
            Assert.Equal({"Help Alert!: User Guide file not found; please read the User Guide on the BranoBex web site."}, h.Boxes)
            Assert.Empty(Application.OpenForms.OfType(Of FormH))
        End Using
    End Sub
End Class
