Public Class DataTests
    <Fact>
    Public Sub LoadShowsDataVersionAndCounts()
        Using h As New Harness()
            Assert.Equal("Data Ver 1.0", h.Ctl(Of Label)("DataVerLab").Text)
            Assert.Equal("Word Groups=315", h.Ctl(Of Label)("wwgps_lab").Text)
            Assert.Equal("Word Entries= 850", h.Ctl(Of Label)("wwords_lab").Text)
        End Using
    End Sub
End Class
