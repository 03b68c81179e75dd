Public Class SearchTests
    <Fact>
    Public Sub SearchNeedsTwoCharacters()
        Using h As New Harness()
            h.Ctl(Of TextBox)("SrchBox1").Text = "p"
            Assert.False(h.Ctl(Of Button)("SrchBtn").Enabled)
            h.Ctl(Of TextBox)("SrchBox1").Text = "pe"
            Assert.True(h.Ctl(Of Button)("SrchBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SearchAllFindsMatchAndStopsAtTheDemoAlert()
        Using h As New Harness()
            Assert.Equal("MATCH", h.Search("moose"))
            Assert.Equal("Searching ALL categories...(continued)", h.Ctl(Of Label)("SrchMsg").Text)
            Assert.Equal({"DEMO Alert: Demo does not include a complete word search"}, h.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub SearchInCategoryAndInSectionKeepsToItsScope()
        Using h As New Harness()
            h.Select("CatBox", 3)
            Assert.Equal("MATCH", h.Search("boat"))
            Assert.Equal("Searching Category= VOWELS...(continued)", h.Ctl(Of Label)("SrchMsg").Text)
            h.Select("CatBox", 0)
            h.Select("ListBox1", 1)
            Assert.Equal("MATCH", h.Search("rein"))
            Assert.Equal("Searching Section= HOMONYMS/Threes & fours...", h.Ctl(Of Label)("SrchMsg").Text)
            Assert.Equal("NO  MATCH", h.Search("boat"))
            h.Select("CatBox", 10) ' <Search All>
            Assert.Equal("MATCH", h.Search("boat"))
            Assert.Equal("Searching ALL categories...(continued)", h.Ctl(Of Label)("SrchMsg").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TextFoundNowhereEndsTheSearch()
        Using h As New Harness()
            Assert.Equal("NO  MATCH", h.Search("zzqx"))
            Assert.Equal("Done Searching ALL categories", h.Ctl(Of Label)("SrchMsg").Text)
            Assert.False(h.Ctl(Of Button)("SrchBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MatchCaseTellsCapitalsApart()
        Using h As New Harness()
            Assert.Equal("MATCH", h.Search("PEAR"))
            h.Option(2, True)
            Assert.Equal("NO  MATCH", h.Search("PEAR"))
        End Using
    End Sub

    ''' <summary>HOMONYMS section 4 is held apart from its category, in hom2.</summary>
    <Fact>
    Public Sub SearchReachesTheSectionHeldApart()
        Using h As New Harness()
            Assert.Equal("MATCH", h.Search("knead"))
            Assert.Equal("NO  MATCH", h.SearchAgain())
        End Using
    End Sub

    ''' <summary>
    ''' "pear" stands in HOMONYMS section 0 group 1, section 1 group 0 and ANAGRAMS section 0 group 0:
    ''' each continued match lies in a later section, or a later category, at a lower index.
    ''' </summary>
    <Fact>
    Public Sub ContinuedSearchFindsEachLaterMatch()
        Using h As New Harness()
            Assert.Equal({"MATCH", "MATCH", "MATCH", "NO  MATCH"}, {h.Search("pear"), h.SearchAgain(), h.SearchAgain(), h.SearchAgain()})
            h.Select("CatBox", 0)
            Assert.Equal({"MATCH", "MATCH", "NO  MATCH"}, {h.Search("pear"), h.SearchAgain(), h.SearchAgain()})
        End Using
    End Sub

    ''' <summary>In HOMONYMS/Threes & fours: "pair, pare, pear" and "o'er, ore, oar, or".</summary>
    <Fact>
    Public Sub OptionsNarrowOrWidenTheMatch()
        Using h As New Harness()
            h.Select("CatBox", 0)
            h.Select("ListBox1", 1)
            Assert.Equal("MATCH", h.Search("ear"))
            Assert.Equal("MATCH", h.Search("pea"))
            Assert.Equal("NO  MATCH", h.Search("oer"))
            h.Option(0, True) ' starts with
            Assert.Equal("NO  MATCH", h.Search("ear"))
            h.Option(0, False)
            h.Option(1, True) ' ends with
            Assert.Equal("NO  MATCH", h.Search("pea"))
            h.Option(0, True) ' both: a whole word
            Assert.Equal("MATCH", h.Search("pear"))
            h.Option(0, False)
            h.Option(1, False)
            h.Option(3, True) ' omit punc
            Assert.Equal("MATCH", h.Search("oer"))
        End Using
    End Sub

    ''' <summary>
    ''' VOWELS section 6 may hold up to S2max groups: here 300 copies of its first group come before
    ''' the rest, so "soap" stands at index 302.
    ''' </summary>
    <Fact>
    Public Sub SearchReachesGroupsPastTheCategoryLimit()
        Dim dir As String = Harness.EmptyDir()
        Dim lines As New List(Of String)(IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WordWorldX.drj")))
        Dim g As Integer = lines.IndexOf("""@VO06""") + 3
        lines.InsertRange(g, Enumerable.Repeat(lines(g), 300))
        IO.File.WriteAllLines(IO.Path.Combine(dir, "WordWorldX.drj"), lines)
        Using h As New Harness(dir)
            h.Select("CatBox", 3)
            h.Select("ListBox1", 6)
            Assert.Equal("MATCH", h.Search("soap"))
        End Using
    End Sub
End Class
