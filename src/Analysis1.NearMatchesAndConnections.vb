' Scores candidate illness patterns by matching the words of an inquiry against pattern
' descriptions, and opens a disease entry for a few common illnesses picked from the menu. The two
' scoring functions share state: saveitpat lists the candidate pattern numbers from index 1 up to
' a 0 entry, word holds the inquiry words from index 1 up to an empty entry, and saveitsingle(x)
' holds each candidate's score. Both functions average a bonus into saveitsingle(x) and report the
' new score through TraceAlgorithmResults when gtraceillnessname is not empty. Each menu handler
' looks up one illness by its translated name, sets patternpointer and gmaintenancemode, then
' shows DiseaseEntry.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives a pattern a bonus when inquiry words do not appear word for word in its translated
    ''' description (gxlatedpattern) but a related body-part or symptom fragment does. Each word
    ''' earns at most 0.1, and a pattern's score changes only when its total is above zero. No value
    ''' is assigned to the function's result, so callers get Nothing.
    ''' </summary>
    Private Function ProbBasedOnNearMatches()

        ' Any runtime error, such as an index past the end of an array, jumps straight to the end.
        ' Scores already updated for earlier patterns are kept.
        On Error GoTo problem
        Dim t As String = ParseUsingComma(goriginalinquiry)
        Dim x As Integer
        Dim e As Integer
        x = 1
Next_Pat:
        ' A pattern number of 0 ends the candidate list, so saveitpat must hold a 0 after its last
        ' entry.
        If saveitpat(x) = 0 Then GoTo addons
        Dim y As Integer
        Dim z As String
        Dim d1 As String
        ' The initializer runs again each time the GoTo loop passes this line, so the bonus starts
        ' at 0 for every pattern.
        Dim a As Single = 0
        y = 1
        Do Until word(y) = "" 'compare if the words in the inquiry share common meanings
            z = UCase(word(y))
            d1 = gxlatedpattern(saveitpat(x))
            ' Binary comparison is case-sensitive, so z is upper-cased and can only match
            ' upper-case text in d1. When the word is found as it stands (e > 0), the whole
            ' synonym block is skipped and the word adds nothing; only near matches score here.
            e = InStr(d1, z, CompareMethod.Binary)   'does word appear in description of pattern
            If e = 0 Then
                ' Each rule below pairs a fragment in the inquiry word with a related fragment in
                ' the description. The first rule that fits adds 0.1 and jumps to next_w, so rules
                ' further down are never tried for that word.
                e = InStr(z, "BOWEL", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "COLON", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If
                e = InStr(z, "BOWEL", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "INTESTIN", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If
                e = InStr(z, "COLON", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "BOWEL", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If

                e = InStr(z, "FINGER", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "HAND", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If

                e = InStr(z, "KNEE", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "JOINT", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If
                ' This catches longer forms of the word. For example, "HANDS" is not found inside
                ' "HAND PAIN", so the direct test fails, but this rule then finds HAND and adds
                ' 0.1.
                e = InStr(z, "HAND", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "HAND", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                    If e = 0 Then
                        e = InStr(d1, "THUMB", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "FINGER", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "KNUCKLE", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                End If


                e = InStr(z, "INTESTIN", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "COLON", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If
                e = InStr(z, "BOWEL", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "BOWEL", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                End If
                ' A word naming joints in general is linked to any of the specific joints listed
                ' here, checked in the order shown. The first one found scores.
                e = InStr(z, "JOINT", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "WRIST", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                    If e = 0 Then
                        e = InStr(d1, "ELBOW", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "KNEE", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "KNUCKLE", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "SHOULDER", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "NECK", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "ANKLE", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If

                    If e = 0 Then
                        e = InStr(d1, "PELVI", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                End If
                ' Words containing MENTAL are linked to descriptions of confusion, delusion,
                ' behaviour, personality or memory.
                e = InStr(z, "MENTAL", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "CONFUS", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If
                    If e = 0 Then
                        e = InStr(d1, "DELUSIO", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "BEHAV", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "PERSONA", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                    If e = 0 Then
                        e = InStr(d1, "MEMORY", CompareMethod.Binary)
                        If e > 0 Then
                            a = a + 0.1
                            GoTo next_w
                        End If
                    End If
                End If

                ' A word entry can hold a whole phrase. This rule only fires when the entry
                ' contains the full text, brackets included.
                e = InStr(z, "SORE (PAINFUL) EYE", CompareMethod.Binary)
                If e > 0 Then
                    e = InStr(d1, "EYE INFLAM", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If

                End If

                ' This only scores words longer than the fragment, such as "URINARY" against a
                ' description that contains "URINE". When the whole word is already in the
                ' description, the direct test above has skipped this block.
                e = InStr(z, "URIN", CompareMethod.Binary)
                If e > 0 Then

                    e = InStr(d1, "URIN", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                        GoTo next_w
                    End If

                End If

                ' This is the last rule, so it reaches next_w without a jump.
                e = InStr(z, "VISION", CompareMethod.Binary)
                If e > 0 Then

                    e = InStr(d1, "VISION", CompareMethod.Binary)
                    If e > 0 Then
                        a = a + 0.1
                    End If

                End If

            End If
next_w:
            y = y + 1
        Loop
        ' The bonus is averaged with the old score instead of being added to it. For example, 0.5
        ' with a = 0.2 becomes 0.35, and 0.8 with a = 0.1 becomes 0.45. A high score can therefore
        ' go down.
        If a > 0 Then
            saveitsingle(x) = (saveitsingle(x) + a) / 2
            If gtraceillnessname <> "" Then Call TraceAlgorithmResults(x, "MPPOS possible matches", saveitsingle(x), "")
        End If

        x = x + 1
        GoTo Next_Pat
' Both labels lead straight to the end of the function: addons after the last pattern, problem
' after an error.
addons:
problem:
    End Function

    Private Sub highlevelpattern_TextChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Empties the medications text box and does nothing else.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        medicationsbox.Text = ""

    End Sub
    ''' <summary>
    ''' For each candidate pattern, counts the inquiry words that, after being reduced to a common
    ''' keyword, match the start of the pattern's illness description directly or through up to five
    ''' synonyms. When that count j reaches numberofwords, a bonus of 0.1, 0.2 or 0.3 is averaged
    ''' into the pattern's score. There is no error handler, so any runtime error passes to the
    ''' caller.
    ''' </summary>
    Private Function EstabilshConnection()
        Dim x As Integer
        Dim z As Integer
        Dim y As Integer
        Dim j As Integer
        Dim s As Integer
        Dim a As Integer
        Dim e As Integer
        Dim t As String = ParseUsingComma(gsymptomgrouppattern)
        x = 1
        ' The loop ends at the first 0 in saveitpat, the same end marker ProbBasedOnNearMatches
        ' uses.
        Do Until saveitpat(x) = 0 'compare if the words in the inquiry share common meanings
            j = 0
            Dim w1, w2, w3, w4, w5, d1 As String
            ' These are cleared again for each word, so a synonym set by an earlier word does
            ' not carry over to the later words of the same pattern.
            w1 = "" : w2 = "" : w3 = "" : w4 = "" : w5 = ""
            d1 = illdesc(saveitpat(x))
            ' Only the first 300 characters are searched, and they are cut before translation. A
            ' keyword that appears later in the description never counts.
            d1 = Mid(d1, 1, 300)
            d1 = TranslateDescription(d1)
            ' The keywords and synonyms below are upper case and the comparisons are binary, so
            ' the description has to be upper-cased before it is searched.
            d1 = UCase(d1)
            ' The loop stops at the first empty word. The test below also exits when a reaches 50,
            ' so word(50) is never examined and at most 49 words are counted.
            For a = 1 To 50
                If word(a) = "" Then Exit For
                If a >= 50 Then Exit For
                t = UCase(word(a))
                w1 = "" : w2 = "" : w3 = "" : w4 = "" : w5 = ""
                ' Each test searches the current value of t, which an earlier test may already
                ' have replaced, so the order of these tests matters. For example, "CARDIOLOGY"
                ' becomes HEART here and matches the HEART test again further down, with the same
                ' synonyms.
                e = InStr(t, "ABDOM", CompareMethod.Binary)
                If e > 0 Then
                    t = "ABDOM"
                End If
                e = InStr(t, "BABY", CompareMethod.Binary)
                If e > 0 Then
                    t = "BABY"
                End If
                e = InStr(t, "BALANCE", CompareMethod.Binary)
                If e > 0 Then
                    t = "BALANCE"
                    w1 = "GAIT"
                End If
                e = InStr(t, "BONE", CompareMethod.Binary)
                If e > 0 Then
                    t = "BONE"
                End If
                e = InStr(t, "BREAST", CompareMethod.Binary)
                If e > 0 Then
                    t = "BREAST"
                End If
                e = InStr(t, "CARDIO", CompareMethod.Binary)
                If e > 0 Then
                    t = "HEART"
                    w1 = "CARDIAC"
                    w2 = "CARDIO"

                End If
                e = InStr(t, "CANCER", CompareMethod.Binary)
                If e > 0 Then
                    t = "CANCER"
                    w1 = "TUMOR"
                    w2 = "TUMOUR"
                    w3 = "MASS"
                    w4 = "LUMP"

                End If
                e = InStr(t, "COMPULS", CompareMethod.Binary)
                If e > 0 Then
                    ' Compulsive words are sent to the same BEHAV keyword as psychiatric words,
                    ' with OCD as the synonym.
                    t = "BEHAV"
                    w1 = "OCD"
                End If
                e = InStr(t, "DERMA", CompareMethod.Binary)
                If e > 0 Then
                    t = "DERMA"
                    w1 = "RASH"

                End If
                e = InStr(t, "DIARRH", CompareMethod.Binary)
                If e > 0 Then
                    t = "DIARRH"
                End If
                ' This needs a space or a period after EAR inside the word entry, so EARLY or a
                ' bare EAR does not match; the padded result must then appear with spaces on both
                ' sides in the description.
                e = InStr(t, "EAR ", CompareMethod.Binary)
                If e > 0 Then
                    t = " EAR "
                End If
                If e = 0 Then
                    e = InStr(t, " EAR.", CompareMethod.Binary)    ' replacement of word
                    If e > 0 Then
                        t = " EAR "
                    End If
                End If
                e = InStr(t, "EATING", CompareMethod.Binary)
                If e > 0 Then
                    t = "EATING"
                    w1 = "MEAL"
                    w2 = "FOOD"
                End If
                e = InStr(t, "EYE", CompareMethod.Binary)
                If e > 0 Then
                    t = "EYE"
                End If
                e = InStr(t, "GASTRO", CompareMethod.Binary)
                If e > 0 Then
                    t = "GASTRO"
                End If
                e = InStr(t, "GENITAL", CompareMethod.Binary)
                If e > 0 Then
                    t = "GENITAL"
                    w1 = "PENIS"
                    w2 = "VAGINA"
                    w3 = "TESTE"
                    w4 = "VULV"
                    w5 = "TESTI"
                End If
                e = InStr(t, "GLAND", CompareMethod.Binary)
                If e > 0 Then
                    t = "GLAND"
                End If
                ' A hand word is searched as PALM first, then FINGER or HAND. Because t is now
                ' PALM, none of the later tests match it.
                e = InStr(t, "HAND", CompareMethod.Binary)
                If e > 0 Then
                    t = "PALM"
                    w1 = "FINGER"
                    w2 = "HAND"

                End If
                e = InStr(t, "HEART", CompareMethod.Binary)
                If e > 0 Then
                    t = "HEART"
                    w1 = "CARDIAC"
                    w2 = "CARDIO"

                End If
                e = InStr(t, "ITCH", CompareMethod.Binary)
                If e > 0 Then
                    t = "ITCH"
                End If
                ' IRRIT is tried only when ITCH was not found, because e still holds the result of
                ' the ITCH test.
                If e = 0 Then
                    e = InStr(t, "IRRIT", CompareMethod.Binary)   'replace with a common word
                    If e > 0 Then
                        t = "IRRIT"
                    End If
                End If
                e = InStr(t, "JOINT", CompareMethod.Binary)
                If e > 0 Then
                    t = "JOINT"
                End If
                e = InStr(t, "LYMPH", CompareMethod.Binary)
                If e > 0 Then
                    t = "LYMPH"
                End If
                ' MASS and CANCER end up with the same keyword and synonym set, so either word
                ' finds descriptions that mention a tumour, mass or lump.
                e = InStr(t, "MASS", CompareMethod.Binary)
                If e > 0 Then
                    t = "CANCER"
                    w1 = "TUMOR"
                    w2 = "TUMOUR"
                    w3 = "MASS"
                    w4 = "LUMP"
                End If
                e = InStr(t, "MEAL", CompareMethod.Binary)
                If e > 0 Then
                    t = "EATING"
                    w1 = "MEAL"
                    w2 = "FOOD"
                End If
                e = InStr(t, "MOUTH", CompareMethod.Binary)
                If e > 0 Then
                    t = "MOUTH"
                    w1 = "TONGUE"
                    w2 = "TONSIL"
                End If
                e = InStr(t, "NEURO", CompareMethod.Binary)
                If e > 0 Then
                    t = "NEURO"
                End If
                e = InStr(t, "PSYCHIAT", CompareMethod.Binary)
                If e > 0 Then
                    t = "BEHAV"   ' defines which organ system has a problem
                    w1 = "PSYCH"
                    w2 = "MENTAL"
                End If
                e = InStr(t, "RADIATING", CompareMethod.Binary)
                If e > 0 Then
                    t = "RADIATING"
                End If
                e = InStr(t, "RASH", CompareMethod.Binary)
                If e > 0 Then
                    t = "DERMA"
                    w1 = "RASH"
                End If
                e = InStr(t, "TREM", CompareMethod.Binary)
                If e > 0 Then
                    t = "TREM"
                    w1 = "SHAKING"
                End If
                e = InStr(t, "VOICE", CompareMethod.Binary)
                If e > 0 Then
                    t = "VOICE"
                    w1 = "VOCAL"
                    w2 = "LARYNX"
                    w3 = "SPEAK"
                End If
                e = InStr(t, "URIN", CompareMethod.Binary) 'defines which organ system has a problem
                If e > 0 Then
                    t = "URIN"
                End If

                ' A hit on the keyword counts the word once, and the synonyms are then skipped.
                y = InStr(d1, t, CompareMethod.Binary)
                If y > 0 Then
                    j = j + 1
                End If
                ' The synonyms are tried in order w1 to w5. Each test needs y to still be 0, so
                ' the first synonym found stops the rest, and each word adds at most 1 to j.
                If y = 0 Then
                    If y = 0 And w1 <> "" Then
                        y = InStr(d1, w1, CompareMethod.Binary)
                        If y > 0 Then
                            j = j + 1
                        End If
                    End If
                    If y = 0 And w2 <> "" Then
                        y = InStr(d1, w2, CompareMethod.Binary)
                        If y > 0 Then
                            j = j + 1
                        End If
                    End If
                    If y = 0 And w3 <> "" Then
                        y = InStr(d1, w3, CompareMethod.Binary)
                        If y > 0 Then
                            j = j + 1
                        End If
                    End If
                    If y = 0 And w4 <> "" Then
                        y = InStr(d1, w4, CompareMethod.Binary)
                        If y > 0 Then
                            j = j + 1
                        End If
                    End If
                    If y = 0 And w5 <> "" Then
                        y = InStr(d1, w5, CompareMethod.Binary)
                        If y > 0 Then
                            j = j + 1
                        End If
                    End If
                End If
            Next

            ' The numberofwords > 0 test keeps an unset word count from granting a bonus. For
            ' example, with numberofwords = 2, the words "RASH" (reduced to DERMA) and "MOUTH"
            ' (found through TONGUE) give j = 2, so b = 0.2, and a score of 0.6 becomes (0.6 +
            ' 0.2) / 2 = 0.4.
            If numberofwords > 0 And j >= numberofwords Then
                Dim b As Single
                ' The bonus grows with the number of matched words but stops at 0.3 from three
                ' words on.
                If j = 1 Then b = 0.1
                If j = 2 Then b = 0.2
                If j > 2 Then b = 0.3
                saveitsingle(x) = (saveitsingle(x) + b) / 2
                If gtraceillnessname <> "" Then Call TraceAlgorithmResults(x, "CONCT a connection established with description", saveitsingle(x), "")
            End If
            x = x + 1
        Loop
    End Function

    ''' <summary>
    ''' Searches the illness list for an entry whose translated, upper-cased name equals the text
    ''' exactly. If none is found, no form opens and the cursor goes back to normal.
    ''' </summary>
    Private Sub HypertensionhighBloodPressureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HypertensionhighBloodPressureToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        ' The search stops at the first empty name or as soon as y holds a match, so the first
        ' matching index is the one used.
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "HIGH BLOOD PRESSURE" Then
                y = x
            End If
            x = x + 1
        Loop
        ' patternpointer is set to the found index before DiseaseEntry is shown, and maintenance
        ' mode is switched off first.
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub HyperlipidemiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HyperlipidemiaToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "DISORDERS OF CHOLESTEROL AND OTHER FATS" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DiabetesbloodGlucoseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiabetesbloodGlucoseToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "DIABETES" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            ' The name is translated once and compared against both spellings, and a match on
            ' either one ends the search.
            Dim yy As String = UCase(TranslateDescription(illness(x)))
            If yy = "GASTRO-OESOPHAGEAL REFLUX DISEASE" Then
                y = x
            End If
            If yy = "GASTRO-ESOPHAGEAL REFLUX DISEASE" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BackPainToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackPainToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "BACK PAIN" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AnxietyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnxietyToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "ANXIETY" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub HypothyroidismToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HypothyroidismToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "HYPOTHYROIDISM" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only a translated name of exactly "ANGINA" is found, even though the menu item also covers
    ''' atherosclerotic heart disease.
    ''' </summary>
    Private Sub AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim y As Integer = 0
        Dim x As Integer = 1
        Do While illness(x) <> "" And y = 0
            If UCase(TranslateDescription(illness(x))) = "ANGINA" Then
                y = x
            End If
            x = x + 1
        Loop
        If y > 0 Then
            patternpointer = y
            Me.Cursor = Cursors.WaitCursor
            gmaintenancemode = False
            DiseaseEntry.Show()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' This item only shows a fixed message; it does not search the illness list and does not open
    ''' DiseaseEntry.
    ''' </summary>
    Private Sub ProstateCancerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProstateCancerToolStripMenuItem.Click
        MsgBox("Common: a spread to nearby organs such as the bladder, or to bones or other organs.")
    End Sub


End Class
