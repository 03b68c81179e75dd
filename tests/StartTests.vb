Imports System.Globalization

''' <summary>
''' Checks the main form just after start, its intro picture, and menu items whose answers Harness
''' records from message boxes as "caption: text".
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsTitleVersionIntroAndDate()
        Using h As New Harness()
            Assert.True(h.Form.Visible)
            Assert.Equal("Word World", h.Form.Text)
            Assert.Equal("Version Beta 0.9.6", h.Ctl(Of Label)("versionLabel").Text)
            Dim intro As PictureBox = h.Ctl(Of PictureBox)("IntroBox")
            Assert.True(intro.Visible)
            ' A lower child index is nearer the front, so the intro picture lies over the category
            ' list.
            Assert.True(h.Form.Controls.GetChildIndex(intro) < h.Form.Controls.GetChildIndex(h.Ctl(Of ListBox)("CatBox")))
            ' The invariant culture keeps the abbreviated day and month names in English whatever
            ' the machine's culture, and three spaces separate weekday and month.
            Assert.Equal(Date.Today.ToString("ddd   MMM d, yyyy", CultureInfo.InvariantCulture), h.Ctl(Of Label)("DateLab").Text)
            Assert.Empty(h.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub IntroHidesOnClickAndAboutShowsItAgain()
        Using h As New Harness()
            Dim intro As PictureBox = h.Ctl(Of PictureBox)("IntroBox")
            ' Click invokes OnClick by reflection, as a mouse click would, and About Word World
            ' then shows the intro again.
            h.Click(intro)
            Assert.False(intro.Visible)
            h.Menu("Help", "About Word World")
            Assert.True(intro.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutDataFileOpensAndSaysSo()
        Using h As New Harness(Harness.EmptyDir())
            Assert.True(h.Form.Visible)
            ' Only the caption is fixed, so the rest of the box text is not checked.
            Assert.Contains(h.Boxes, Function(b) b.StartsWith("File Error!: "))
            Assert.Equal("Data File not found", h.Ctl(Of Label)("DataVerLab").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutAndBuyShowTheWebAddress()
        Using h As New Harness()
            h.Menu("Help", "About BranoBex Software")
            h.Menu("Help", "Buy this App")
            ' Each of the two items shows one box, and the boxes are recorded in the order they
            ' appear.
            Assert.Equal(2, h.Boxes.Count)
            Assert.StartsWith("Help Alert!: ", h.Boxes(0))
            Assert.EndsWith("http://www.drjeffsoftware.example/News/About_BranoBexSoftware.txt", h.Boxes(0))
            Assert.Equal("Help Alert!: Buy this App on the BranoBex web site here:" & vbCrLf &
                         "http://www.drjeffsoftware.example/Educ8_prods.html", h.Boxes(1))
        End Using
    End Sub

    <Fact>
    Public Sub PrintingEndsInTheDemoAlert()
        Using h As New Harness()
            h.Menu("File", "Print ...", "Form")
            h.Menu("File", "Print ...", "List Box")
            Assert.Equal({"DEMO Alert: Demo does not include these File functions",
                          "DEMO Alert: Demo does not include these File functions"}, h.Boxes)
        End Using
    End Sub
End Class
