''' <summary>
''' Checks that Form1, opened by Harness in the output folder, loads its word data and fills a chain
''' of lists. A CatBox category fills ListBox1 with sections, a section fills ListBox2 with groups,
''' and a group fills ListBox3 with its words. Selections must follow that order, because each list
''' is filled from the choice above it.
''' </summary>
Public Class DataTests
    <Fact>
    Public Sub LoadShowsDataVersionAndCounts()
        Using h As New Harness()
            ' A normal load shows no message box.
            Assert.Empty(h.Boxes)
            Assert.Equal("Data Ver 1.0", h.Ctl(Of Label)("DataVerLab").Text)
            Assert.Equal("Word Groups=315", h.Ctl(Of Label)("wwgps_lab").Text)
            Assert.Equal("Word Entries= 850", h.Ctl(Of Label)("wwords_lab").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CategoryListsSectionsAndSectionListsGroups()
        Using h As New Harness()
            h.Select("CatBox", 0)
            Assert.Equal(17, h.Items("ListBox1").Length)
            Assert.Equal("Food & kitchen", h.Items("ListBox1")(0))
            h.Select("ListBox1", 0)
            Assert.Equal({"(veg) leek, leak", "pear, pair, pare", "flour, flower", "thyme, time"}, h.Items("ListBox2"))
            ' The label joins the section name with its group count, here the 4 groups listed
            ' above.
            Assert.Equal("Food & kitchen(4)", h.Ctl(Of Label)("Box2Lab").Text)
        End Using
    End Sub

    ''' <summary>Each splitter of a word group, as ListBox3 shows its words.</summary>
    <Theory>
    <InlineData(0, 0, 0, New String() {"leek", "leak"})>
    <InlineData(1, 0, 0, New String() {"affect ", "effect"})>
    <InlineData(2, 1, 0, New String() {"un-", "tie", "do", "lock", "kind"})>
    <InlineData(9, 4, 0, New String() {"NOUN", " a word that names a ", "person or thing"})>
    Public Sub GroupListsItsWords(cat As Integer, sec As Integer, group As Integer, words As String())
        Using h As New Harness()
            h.Select("CatBox", cat)
            h.Select("ListBox1", sec)
            h.Select("ListBox2", group)
            ' The comparison is exact, so words stored with spaces, such as "affect ", must split
            ' with those spaces intact.
            Assert.Equal(words, h.Items("ListBox3"))
        End Using
    End Sub

    <Fact>
    Public Sub SectionLeftOutOfTheDemoKeepsTheGroups()
        Using h As New Harness()
            h.Select("CatBox", 0)
            h.Select("ListBox1", 0)
            ' Section 4 raises the demo alert, and ListBox2 still holds section 0's groups, which
            ' can still be selected.
            h.Select("ListBox1", 4)
            Assert.Equal({"DEMO Alert: Demo does not include this word section"}, h.Boxes)
            Assert.Equal(4, h.Items("ListBox2").Length)
            Assert.Equal("Food & kitchen(4)", h.Ctl(Of Label)("Box2Lab").Text)
            h.Select("ListBox2", 1)
            Assert.Equal({"pear", "pair", "pare"}, h.Items("ListBox3"))
        End Using
    End Sub
End Class
