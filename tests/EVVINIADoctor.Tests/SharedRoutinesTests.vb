''' <summary>The field, list and code routines that every job reads its data through.</summary>
Public Class SharedRoutinesTests
    ''' <summary>
    ''' TestHost.Start installs and starts the program only for the first test; for later tests it
    ''' hides the windows left open and clears leftover globals, so each test starts with the tables
    ''' loaded.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    <Fact>
    Public Sub ParseUsingCommaSplitsTrimsAndCutsTheLineEnd()
        ' word is read from index 1. The first item loses its leading space and the last loses the
        ' line end, but a middle item may keep its spaces, so only word(2) is trimmed here.
        ParseUsingComma(" fever, cough ,rash" & vbCrLf)
        Assert.Equal(3, CInt(numberofwords))
        Assert.Equal({"fever", "cough", "rash"}, {word(1), Trim(word(2)), word(3)})
        ' A trailing comma still counts as an item, so "fever," gives two words and the second is
        ' empty.
        ParseUsingComma("fever,")
        Assert.Equal(2, CInt(numberofwords))
        Assert.True(word(2) = "")
    End Sub

    <Fact>
    Public Sub GetFieldFromDatabankTakesTheFirstTrimmedFieldOrNothing()
        ' Each field starts with Chr(1) and a two-character code. Code "15" appears twice, and
        ' only the first value comes back, with its spaces trimmed.
        Dim rec As String = Chr(1) & "15 Asthma " & Chr(1) & "03 wheeze" & Chr(1) & "15 Other"
        Assert.Equal("Asthma", GetFieldFromDatabank(rec, "15"))
        Assert.Equal("wheeze", GetFieldFromDatabank(rec, "03"))
        ' An absent code gives an empty string, not Nothing.
        Assert.Equal("", GetFieldFromDatabank(rec, "07"))
    End Sub

    <Fact>
    Public Sub GetFieldFromMainReadsElementSubFieldsAndExpandsDescriptionCodes()
        ' Chr(2) opens each element field. In field 24 the value after Chr(8) starts with the
        ' description code "EO", which expands into its heading.
        Dim elems As String = Chr(2) & "04 Respiratory " & Chr(2) & "24" & Chr(8) & "EOwheezy bronchitis" & Chr(2) & "17M"
        Assert.Equal("Respiratory", GetFieldFromMain(elems, "04"))
        Assert.Equal("Related or Other Names: wheezy bronchitis", GetFieldFromMain(elems, "24"))
        Assert.Equal("", GetFieldFromMain(elems, "99"))
    End Sub

    <Fact>
    Public Sub TranslateDiagCodeExpandsSymptomCodesAndPassesOtherItems()
        ' Items are split on commas and joined with ", ". A symptom code, with or without the
        ' leading "0", becomes its text, and other items pass through upper-cased.
        Assert.Equal("temperature or fever, headache", TranslateDiagCode("0C6,headache"))
        Assert.Equal("temperature or fever", TranslateDiagCode("C6"))
        Assert.Equal("ZZ", TranslateDiagCode("zz"))
        ' GetCode and TranslateDiagCode round-trip, so coding a symptom name and translating it
        ' back gives the same text.
        Assert.Equal("erratic pulse, dry vagina", TranslateDiagCode(GetCode("erratic pulse") & "," & GetCode("dry vagina")))
    End Sub
End Class
