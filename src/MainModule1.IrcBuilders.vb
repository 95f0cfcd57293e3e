' Fills one category slot of two parallel global arrays per builder: a fixed index gets a label in
' gIRCunivername, and gIRCuniversymptoms at the same index collects a comma-separated list of
' distinct lowercased words. Each builder walks the shared illness, elements and gxlatedpattern
' arrays from index 1 until the first empty illness entry. An entry is used when its field "04",
' after TranslateDescription and LCase, contains the category text. Its lowercased pattern is then
' split by ParseUsingComma, and each word read back from the shared word array is appended unless
' already present. No builder clears a symptom slot first, so repeated calls add to what earlier
' calls left.
Option Strict Off
Option Explicit On
Partial Module MainModule1

    ''' <summary>
    ''' Collects words for slot 35. Worked case with the slot empty: an entry whose translated field
    ''' is "Systemic Vasculitis" and whose pattern is "Fever,Rash" leaves ",fever,rash". A later
    ''' matching entry with "rash,cough" adds only ",cough", giving ",fever,rash,cough". The leading
    ''' comma from each append is what lets the later search find the first word as well.
    ''' </summary>
    Public Sub BuildIRCVasculitis()
        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        ' The label and the symptom list share this index, so both arrays must be sized to hold
        ' it.
        regionIndex = 35
        ' The label has to be stored before the loop, because the match further down reads it back
        ' from the array rather than from a literal.
        gIRCunivername(regionIndex) = "Vasculitis"

        n = 1
        ' The three global arrays are read at the same n, so they must stay aligned. The scan
        ' stops at the first empty illness entry, and entries after a gap are never seen. Without
        ' an empty entry, n runs past the array's upper bound.
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            ' Only field "04" of the entry decides whether it belongs to this category.
            reg = elements(n)
            ' An empty field skips the entry without calling TranslateDescription.
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                ' Matching is done on the translated text, so a raw field that only reads as this
                ' category after translation still matches.
                part = TranslateDescription(part)

                ' Lowercasing both sides makes the test case-insensitive. The label is lowercased
                ' again on every pass.
                part = LCase(part)

                ' InStr tests for a substring, not a whole field. "vasculitis" also matches inside
                ' a longer phrase such as "systemic vasculitis, skin".
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    ' The returned newstring is not read afterwards; the loop below takes its
                    ' words from the shared word array instead. Lowercasing the pattern first
                    ' keeps the case-sensitive duplicate search consistent.
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    ' Words are read from index 1 until the first empty entry of word.
                    k = 1
                    Do While word(k) <> ""

                        ' Each word is matched between commas, so only an exact repeat is
                        ' skipped. With ",headache" present, "ache" is still added. The search is
                        ' case-sensitive, which holds here because the words come from a
                        ' lowercased pattern.
                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        ' The check runs after every append, so the slot never stays above 30000
                        ' characters. Mid keeps characters 1 to 30000, which can cut the last word
                        ' in half. Once the slot is at the cap, each new word is appended and then
                        ' cut off again, so the slot gains nothing further.
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            ' Advancing n here ensures that entries whose field is empty or does not match are
            ' still passed over.
            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 18 the same way as the other builders.
    ''' </summary>
    Public Sub BuildIRCBrain()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        ' Slot 18 is separate from slot 20, the slot BuildIRCInfectionBrain fills.
        regionIndex = 18
        ' The match below uses only "brain". A translated field reading "infection, brain"
        ' therefore also feeds this slot, so one entry can add words to both slots 18 and 20.
        gIRCunivername(regionIndex) = "Brain"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' For example, "Brain stem" lowercases to "brain stem", which contains "brain" and
                ' matches.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        ' The same exact-between-commas duplicate rule as the other builders keeps
                        ' each word once in slot 18.
                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        ' The cap is 30000 here, as in most builders.
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub


    ''' <summary>
    ''' Builds slot 1. This builder writes the index as the literal 1 in every statement instead of
    ''' holding it in a variable, so moving the slot means changing each of those statements.
    ''' </summary>
    Public Sub BuildIRCCardiovascular()
        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        ' The stored label is "Cardiovascular", and the lowercased form "cardiovascular" is what
        ' the field must contain.
        gIRCunivername(1) = "Cardiovascular"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' A field such as "cardiovascular, renal" matches because the test is a substring
                ' search.
                If InStr(part, LCase(gIRCunivername(1))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(1) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(1) = gIRCuniversymptoms(1) & "," & word(k)
                        End If
                        ' This slot, like slot 4, is capped at 31000 rather than 30000.
                        If Len(gIRCuniversymptoms(1)) > 31000 Then
                            gIRCuniversymptoms(1) = Mid(gIRCuniversymptoms(1), 1, 31000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 8. A field matches when it contains "endocrine" anywhere.
    ''' </summary>
    Public Sub BuildIRCEndocrine()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        ' Slot 8 must not be shared with another builder, or their word lists would merge.
        regionIndex = 8
        gIRCunivername(regionIndex) = "Endocrine"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' For example, "neuroendocrine" contains "endocrine" and therefore matches as
                ' well.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 13. The whole phrase "fever and rash" must appear in the translated field.
    ''' </summary>
    Public Sub BuildIRCFeverRash()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 13
        ' Because the label is the matched text, "fever" alone or "rash and fever" does not match
        ' this slot.
        gIRCunivername(regionIndex) = "Fever and rash"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' The spaces and the word "and" are part of the search text, so the field must
                ' read exactly "fever and rash" at some point after lowercasing.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub


    ''' <summary>
    ''' Builds slot 3 from fields containing "gastrointestinal".
    ''' </summary>
    Public Sub BuildIRCGastrointestinal()


        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        ' Slot 3 is shared by the label and the symptom list, as in every builder.
        regionIndex = 3
        gIRCunivername(regionIndex) = "Gastrointestinal"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' A field such as "upper gastrointestinal tract" matches through the substring
                ' test.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub


    ''' <summary>
    ''' Builds slot 28. The matched text is the phrase "ear or hearing", not either word alone.
    ''' </summary>
    Public Sub BuildIRCHearing()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 28
        ' A field reading only "hearing" or "ear" fails the test below, because the search text is
        ' the full lowercased label.
        gIRCunivername(regionIndex) = "Ear or hearing"


        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' The label's words, spaces included, must appear in the same order in the
                ' translated field.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 20. Unlike the label-based builders, it requires two separate words.
    ''' </summary>
    Public Sub BuildIRCInfectionBrain()

        Dim n As Integer
        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short


        regionIndex = 20 'Infection,Brain
        ' The stored label is not used for matching, so editing it does not change which entries
        ' are collected.
        gIRCunivername(regionIndex) = "Infection,Brain"
        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' The entry matches only when both "infection" and "brain" occur in the field, in
                ' any order and not necessarily adjacent. When "infection" is missing, e stays 0
                ' and the "brain" search is skipped. For example, "brain abscess, infection"
                ' matches, while "infection, lung" gives e = 0.
                e = InStr(part, "infection")
                If e > 0 Then
                    e = InStr(part, "brain")
                End If
                ' The variable e holds the match result here and is reused below for the duplicate
                ' search.
                If e > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        ' The search reads slot 20 by literal, while the append and cap use
                        ' regionIndex. They refer to the same slot only while regionIndex is 20.
                        e = InStr(gIRCuniversymptoms(20) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If

            End If

            n = n + 1
        Loop


    End Sub

    ''' <summary>
    ''' Builds slot 4 with the same two-word test as BuildIRCInfectionBrain, here requiring
    ''' "infection" and "dermatitis".
    ''' </summary>
    Public Sub BuildIRCInfectionDermatitis()
        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 4 'Infection,Dermatitis
        ' The comma inside the label has no effect on matching, because the label is not searched
        ' for in this builder.
        gIRCunivername(regionIndex) = "Infection,Dermatitis"


        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' If "infection" is absent, e is 0 and the second search is skipped. "dermatitis,
                ' infection" matches, while "contact dermatitis" does not.
                e = InStr(part, "infection")
                If e > 0 Then
                    e = InStr(part, "dermatitis")
                End If

                If e > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        ' This slot, like slot 1, is capped at 31000.
                        If Len(gIRCuniversymptoms(regionIndex)) > 31000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 31000)
                        End If

                        k = k + 1
                    Loop
                End If

            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 14 from fields containing "inflammation".
    ''' </summary>
    Public Sub BuildIRCInflammation()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 14
        gIRCunivername(regionIndex) = "Inflammation"


        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' Only the noun form matches: a field reading "inflammatory" does not contain
                ' "inflammation" and is skipped.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 16. The field must contain the whole phrase "liver or gallbladder".
    ''' </summary>
    Public Sub BuildIRCLiver()
        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short


        regionIndex = 16
        ' A field naming only "liver" does not match, since the full lowercased label is the
        ' search text.
        gIRCunivername(regionIndex) = "Liver or gallbladder"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 23 from fields containing "lymphatic".
    ''' </summary>
    Public Sub BuildIRCLymphatic()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 23
        gIRCunivername(regionIndex) = "Lymphatic"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' For example, "lymphatic system" matches, while "lymph node" does not contain
                ' "lymphatic" and is skipped.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 19 from fields containing "metabolism".
    ''' </summary>
    Public Sub BuildIRCMetabolism()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 19
        gIRCunivername(regionIndex) = "Metabolism"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' "metabolic" does not contain "metabolism", so such a field is skipped.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 27 from fields containing "neuromuscular".
    ''' </summary>
    Public Sub BuildIRCNeuromuscular()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 27
        gIRCunivername(regionIndex) = "Neuromuscular"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' Because slot 18 matches on "brain" and this slot on "neuromuscular", a field
                ' naming both feeds both slots.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub

    ''' <summary>
    ''' Builds slot 17. The field must contain the full phrase "poisoning or industrial exposure".
    ''' </summary>
    Public Sub BuildIRCPoisoning()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 17 'Poisoning or industrial exposure
        ' Changing this label changes which fields match, because the test below searches for it.
        gIRCunivername(regionIndex) = "Poisoning or industrial exposure"


        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' A field reading only "poisoning" fails this test.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop


    End Sub


    ''' <summary>
    ''' Builds slot 9 from fields containing the phrase "personality or psychiatric".
    ''' </summary>
    Public Sub BuildIRCPsychiatric()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 9
        gIRCunivername(regionIndex) = "Personality or psychiatric"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' A field reading only "psychiatric" does not contain the full phrase and is
                ' skipped.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub


    ''' <summary>
    ''' Builds slot 2 from fields containing "pulmonary".
    ''' </summary>
    Public Sub BuildIRCPulmonary()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short

        regionIndex = 2 'Pulmonary
        gIRCunivername(regionIndex) = "Pulmonary"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' For example, "cardiopulmonary" contains "pulmonary" and matches, and it also
                ' contains "cardio" but not "cardiovascular", so slot 1 does not take it.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop
    End Sub

    ''' <summary>
    ''' Builds slot 5 from fields containing "kidney".
    ''' </summary>
    Public Sub BuildIRCKidney()

        Dim n As Integer

        Dim e As Integer

        Dim k As Integer

        Dim regionIndex As Short


        regionIndex = 5
        gIRCunivername(regionIndex) = "Kidney"

        n = 1
        Do While illness(n) <> ""

            Dim newstring As String
            Dim reg As String
            Dim part As String

            reg = elements(n)
            part = GetFieldFromMain(reg, "04")
            'Part Translation
            If part <> "" Then

                part = TranslateDescription(part)

                part = LCase(part)

                ' "kidneys" also matches, since it contains "kidney". A field using only "renal"
                ' does not.
                If InStr(part, LCase(gIRCunivername(regionIndex))) > 0 Then
                    newstring = ParseUsingComma(LCase(gxlatedpattern(n)))
                    k = 1
                    Do While word(k) <> ""

                        e = InStr(gIRCuniversymptoms(regionIndex) & ",", "," & word(k) & ",")
                        If e = 0 Then
                            gIRCuniversymptoms(regionIndex) = gIRCuniversymptoms(regionIndex) & "," & word(k)
                        End If
                        ' The same 30000 cap applies, checked after each appended word.
                        If Len(gIRCuniversymptoms(regionIndex)) > 30000 Then
                            gIRCuniversymptoms(regionIndex) = Mid(gIRCuniversymptoms(regionIndex), 1, 30000)
                        End If

                        k = k + 1
                    Loop
                End If
            End If

            n = n + 1
        Loop

    End Sub
End Module
