' Inferon007 scores nine fixed categories against a patient inquiry, then copies the letter codes
' and scores into ginf007 and ginf007val for callers. Each category starts at 100 and moves up or
' down by small integer amounts. The evidence comes from three places: the global ginferon2 list,
' filtered by a certainty cut-off; the parsed word list saveword, read one word at a time, in
' consecutive pairs and through the InferonA to InferonO helpers; and literal phrase searches in
' the raw inquiry text. Slot position is the shared key: every pass addresses slot n by a letter
' code, a keyword or its index, so all nine lists must stay in the same order. On first use the
' module-level symptom lists are built from gbrainarea and kept for later calls, and SortShortList
' runs twice with gsavea1ptr set just before each call.
Imports System.Media 'so can use soundplayer 20feb2011
Imports System.Math
Imports Microsoft.Win32

Partial Module MainModule1

    Public Function Inferon007(ByVal inquiry As String) As Short
        'general purpose inferencing

        'reset vars
        Array.Clear(saveitpat, 0, saveitpat.Length)
        ' Together with the clear above, every score, code and pattern slot and both published
        ' ginf007 arrays are zeroed, so nothing from a previous inquiry leaks into this ranking
        ' before slots 1 to 9 are set.
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(ginf007, 0, ginf007.Length)
        Array.Clear(ginf007val, 0, ginf007val.Length)

        Dim inferpos As Short
        Dim c As Short
        Dim gsave As String
        Dim va, vb As Short 'generic use
        Dim haveanidea As Short

        Dim tstring2b As String
        Dim exx As Short 'generic use only
        Dim y As Short

        Dim gspecial1 As String

        Dim diseasesymptoms As String = ""
        Dim psychiatricsymptoms As String = ""
        Dim usegpatternaneurysm As String

        usegpatternaneurysm = ""

        ' The symptom lists are module-level and are rebuilt only while gtumorsymptoms is empty,
        ' so normally only the first call pays for the scan. If no area contains "YJ", that list
        ' stays empty and the scan repeats on every call. The other lists are reset here so that a
        ' rebuild never appends onto old text.
        If gtumorsymptoms = "" Then
            ganeurysmsymptoms = ""
            gbleedingsymptoms = ""
            ginfectionsymptoms = ""
            gimmuneprocesssymptoms = ""
            gTIAsymptoms = ""
            y = 1
            ' gbrainarea and gbrainareasymptoms are parallel, start at index 1 and end at the
            ' first empty name. One area name can contain several markers, so its symptoms may be
            ' appended to several lists. Each append adds a leading comma, which gives text like
            ' ",a,b".
            Do Until gbrainarea(y) = ""
                exx = InStr(gbrainarea(y), "YJ", CompareMethod.Binary)
                If exx > 0 Then
                    gtumorsymptoms = gtumorsymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "aneurysm", CompareMethod.Binary)
                If exx > 0 Then
                    ganeurysmsymptoms = ganeurysmsymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "bleeding", CompareMethod.Binary)
                If exx > 0 Then
                    gbleedingsymptoms = gbleedingsymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "psychiatric", CompareMethod.Binary)
                If exx > 0 Then
                    psychiatricsymptoms = psychiatricsymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "B6", CompareMethod.Binary)
                If exx > 0 Then
                    ginfectionsymptoms = ginfectionsymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "51", CompareMethod.Binary)
                If exx > 0 Then
                    diseasesymptoms = diseasesymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "immune", CompareMethod.Binary)
                If exx > 0 Then
                    gimmuneprocesssymptoms = gimmuneprocesssymptoms & "," & gbrainareasymptoms(y)
                End If

                exx = InStr(gbrainarea(y), "TIA", CompareMethod.Binary)
                If exx > 0 Then
                    gTIAsymptoms = gTIAsymptoms & "," & gbrainareasymptoms(y)
                End If

                y = y + 1
            Loop
        End If

        ' numberofwords is copied into a local Short here and later handed to InferonL and
        ' InferonM, so those passes see the count as it was at entry.
        haveanidea = numberofwords

        saveitprob(1) = 100
        saveitkeysymp(1) = "M"
        saveitpat(1) = 1

        saveitprob(2) = 100
        saveitkeysymp(2) = "T"
        saveitpat(2) = 1

        saveitprob(3) = 100
        saveitkeysymp(3) = "A"
        saveitpat(3) = 1

        saveitprob(4) = 100
        saveitkeysymp(4) = "B"
        saveitpat(4) = 1

        saveitprob(5) = 100
        saveitkeysymp(5) = "P"
        saveitpat(5) = 1

        saveitprob(6) = 100
        saveitkeysymp(6) = "I"
        saveitpat(6) = 1

        saveitprob(7) = 100
        saveitkeysymp(7) = "D"
        saveitpat(7) = 1

        saveitprob(8) = 100
        saveitkeysymp(8) = "S"
        saveitpat(8) = 1

        saveitprob(9) = 100
        saveitkeysymp(9) = "Z"
        saveitpat(9) = 1

        Dim jtimeutterancelen As Single
        ' Turns the uncertainty into a cut-off scaled by 1000. For example, with gircuncertainty
        ' at 0.25 the cut-off is 750, so only entries measuring 750 or more add a point.
        jtimeutterancelen = ((1 - gircuncertainty) * 1000)

        y = 1
        ' ginferon2 and ginferonmeasure2 are parallel and end at the first empty name. Names must
        ' match the category words exactly, including "disease process" and "immune response".
        ' Each qualifying entry adds 1, so a name listed three times adds 3.
        Do Until ginferon2(y) = ""
            If ginferonmeasure2(y) >= jtimeutterancelen Then
                If ginferon2(y) = "migraine" Then
                    saveitprob(1) = saveitprob(1) + 1
                End If

                If ginferon2(y) = "tumor" Then
                    saveitprob(2) = saveitprob(2) + 1
                End If

                If ginferon2(y) = "aneurysm" Then
                    saveitprob(3) = saveitprob(3) + 1
                End If

                If ginferon2(y) = "bleeding" Then
                    saveitprob(4) = saveitprob(4) + 1
                End If

                If ginferon2(y) = "psychiatric" Then
                    saveitprob(5) = saveitprob(5) + 1
                End If

                If ginferon2(y) = "infection" Then
                    saveitprob(6) = saveitprob(6) + 1
                End If

                If ginferon2(y) = "disease process" Then
                    saveitprob(7) = saveitprob(7) + 1
                End If

                If ginferon2(y) = "immune response" Then
                    saveitprob(8) = saveitprob(8) + 1
                End If

                If ginferon2(y) = "TIA" Then
                    saveitprob(9) = saveitprob(9) + 1
                End If
            End If
            y = y + 1
        Loop

        y = 1
        ' InferonA gets the letter code and the word's position rather than the word itself. Every
        ' loop over saveword stops at the first empty entry, so the list needs that terminator
        ' within its bounds.
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonA("M", y))
            saveitprob(2) = saveitprob(2) + (InferonA("T", y))
            saveitprob(3) = saveitprob(3) + (InferonA("A", y))
            saveitprob(4) = saveitprob(4) + (InferonA("B", y))
            saveitprob(5) = saveitprob(5) + (InferonA("P", y))
            saveitprob(6) = saveitprob(6) + (InferonA("I", y))
            saveitprob(7) = saveitprob(7) + (InferonA("D", y))
            saveitprob(8) = saveitprob(8) + (InferonA("S", y))
            saveitprob(9) = saveitprob(9) + (InferonA("Z", y))

            y = y + 1
        Loop

        ' Consider: words and a determination of a well known brain disease(s)
        y = 1
        ' This is the same positional pass, but InferonB receives each category's keyword instead
        ' of its letter.
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonB("migraine", y))
            saveitprob(2) = saveitprob(2) + (InferonB("YJ", y))
            saveitprob(3) = saveitprob(3) + (InferonB("aneurysm", y))
            saveitprob(4) = saveitprob(4) + (InferonB("bleeding", y))
            saveitprob(5) = saveitprob(5) + (InferonB("psychiatric", y))
            saveitprob(6) = saveitprob(6) + (InferonB("B6", y))
            saveitprob(7) = saveitprob(7) + (InferonB("51", y))
            saveitprob(8) = saveitprob(8) + (InferonB("immune", y))
            saveitprob(9) = saveitprob(9) + (InferonB("TIA", y))

            y = y + 1
        Loop

        Dim haveF, havenausea, havesensitivity, havesevereheadache, haveGPUS, havenumbnessparalysis, havefever As Boolean

        'loop through saveword

        havefever = False
        havesensitivity = False
        havesevereheadache = False
        havenumbnessparalysis = False
        haveGPUS = False
        havenausea = False 'vomiting 08dec2016
        haveF = False

        y = 1
        ' Most flags are set by exact matches, but numbness and paralysis are substring tests, so
        ' a word such as "numbness in left arm" also counts. A flag needs only one hit anywhere in
        ' the list.
        Do Until saveword(y) = ""
            If saveword(y) = "fever" Then
                havefever = True
            End If
            If saveword(y) = "vomiting" Then
                havenausea = True
            End If
            If saveword(y) = "sensitivity to light" Then
                havesensitivity = True
            End If
            If saveword(y) = "sensitivity to sound" Then
                havesensitivity = True
            End If
            If saveword(y) = "severe headache" Then
                havesevereheadache = True
            End If
            If saveword(y) = "headache/s" Then
                haveF = True
            End If
            If saveword(y) = "headache from hell" Then
                havesevereheadache = True
            End If
            If saveword(y) = "non epileptic seizures" Then
                haveGPUS = True
            End If
            exx = InStr(saveword(y), "numbness", CompareMethod.Binary)
            If exx > 0 Then
                havenumbnessparalysis = True
            End If

            exx = InStr(saveword(y), "paralysis", CompareMethod.Binary)
            If exx > 0 Then
                havenumbnessparalysis = True
            End If

            y = y + 1
        Loop

        ' Each missing feature costs its category one point. Slot 2 can lose two here, one for no
        ' vomiting and one for no severe headache; slots 7 to 9 are not touched.
        If havesensitivity = False Then
            saveitprob(1) = saveitprob(1) - 1
        End If
        '08dec2016
        If havenausea = False Then
            saveitprob(2) = saveitprob(2) - 1
        End If
        If havesevereheadache = False Then
            saveitprob(2) = saveitprob(2) - 1
        End If
        If haveF = False Then
            saveitprob(3) = saveitprob(3) - 1
        End If
        'numbness and/or paralysis points to a bleeding problem
        If havenumbnessparalysis = False Then
            saveitprob(4) = saveitprob(4) - 1
        End If
        'no non-epileptic seizures lowers the chance of a psychiatric problem
        If haveGPUS = False Then
            saveitprob(5) = saveitprob(5) - 1
        End If
        If havefever = False Then
            saveitprob(6) = saveitprob(6) - 1
        End If

        y = 1
        ' Unlike A and B, InferonD receives the word itself. The E, F, H, J and K passes below
        ' follow the same per-word pattern, each adding its return value to the matching slot.
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonD("migraine", saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonD("YJ", saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonD("aneurysm", saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonD("bleeding", saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonD("psychiatric", saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonD("B6", saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonD("51", saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonD("immune", saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonD("TIA", saveword(y)))

            y = y + 1
        Loop

        ' Consider: reality situation categories - first priority, zero-sum
        y = 1
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonE("M", saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonE("T", saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonE("A", saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonE("B", saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonE("P", saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonE("I", saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonE("D", saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonE("S", saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonE("Z", saveword(y)))

            y = y + 1
        Loop

        ' Consider: condition numbers
        y = 1
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonF("migraine", saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonF("YJ", saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonF("aneurysm", saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonF("bleeding", saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonF("psychiatric", saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonF("B6", saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonF("51", saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonF("immune", saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonF("TIA", saveword(y)))

            y = y + 1
        Loop

        ' Consider: categorize patient inquiry and model
        gsave = inquiry
        saveitprob(1) = saveitprob(1) + (InferonG("migraine", gsave))
        saveitprob(2) = saveitprob(2) + (InferonG("YJ", gsave))
        saveitprob(3) = saveitprob(3) + (InferonG("aneurysm", gsave))
        saveitprob(4) = saveitprob(4) + (InferonG("bleeding", gsave))
        saveitprob(5) = saveitprob(5) + (InferonG("psychiatric", gsave))
        saveitprob(6) = saveitprob(6) + (InferonG("B6", gsave))
        saveitprob(7) = saveitprob(7) + (InferonG("51", gsave))
        saveitprob(8) = saveitprob(8) + (InferonG("immune", gsave))
        saveitprob(9) = saveitprob(9) + (InferonG("TIA", gsave))

        y = 1
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonH("migraine", saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonH("YJ", saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonH("aneurysm", saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonH("bleeding", saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonH("psychiatric", saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonH("B6", saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonH("51", saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonH("immune", saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonH("TIA", saveword(y)))

            y = y + 1
        Loop

        ' InferonI takes no arguments, so anything it contributes at this point, between the
        ' InferonH and InferonJ passes, can only come through module-level state.
        InferonI()

        y = 1
        Do Until saveword(y) = ""
            ' InferonJ identifies each category by its slot number, the third naming scheme used
            ' in this method.
            saveitprob(1) = saveitprob(1) + (InferonJ(1, saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonJ(2, saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonJ(3, saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonJ(4, saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonJ(5, saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonJ(6, saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonJ(7, saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonJ(8, saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonJ(9, saveword(y)))

            y = y + 1
        Loop

        ' InStr returns 0 when a phrase is absent, and CompareMethod.Binary makes these checks
        ' case sensitive. Worked case: an inquiry with neither "severe head" nor "vomit" loses 1
        ' and 1 here and 2 more below, so slot 2 drops by 4 while slot 7 gains 2.
        inferpos = InStr(inquiry, "severe head", CompareMethod.Binary)
        If inferpos = 0 Then
            saveitprob(2) = saveitprob(2) - 1
        End If
        c = InStr(inquiry, "vomit", CompareMethod.Binary)
        If c = 0 Then
            saveitprob(2) = saveitprob(2) - 1
        End If

        If inferpos = 0 And c = 0 Then
            saveitprob(7) = saveitprob(7) + 2
            saveitprob(2) = saveitprob(2) - 2

            ' This is reached only when neither phrase was found. If the text also lacks "head"
            ' but has "continual event" without "gait", slot 7 gains a further 27, the largest
            ' fixed step here. An inquiry containing "first and continual event" also matches this
            ' test.
            inferpos = InStr(inquiry, "head", CompareMethod.Binary)
            If inferpos = 0 Then
                inferpos = InStr(inquiry, "continual event", CompareMethod.Binary)
                c = InStr(inquiry, "gait", CompareMethod.Binary)
                If inferpos > 0 And c = 0 Then
                    saveitprob(7) = saveitprob(7) + 27
                End If
            End If
        End If

        ' This test is separate from the one above: any inquiry without "headache" moves 1 toward
        ' slot 7 and 2 away from slot 1, whatever the earlier checks found.
        inferpos = InStr(inquiry, "headache", CompareMethod.Binary)
        If inferpos = 0 Then
            saveitprob(7) = saveitprob(7) + 1
            saveitprob(1) = saveitprob(1) - 2
        End If

        ' A once-off event gives slot 9 five points, or twenty in total when none of "severe
        ' head", "vomit", "gait" or "collaps" appears. inferpos and c are reused and overwritten
        ' here.
        inferpos = InStr(inquiry, "once off event", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(9) = saveitprob(9) + 5
            inferpos = InStr(inquiry, "severe head", CompareMethod.Binary)
            c = InStr(inquiry, "vomit", CompareMethod.Binary)
            va = InStr(inquiry, "gait", CompareMethod.Binary)
            vb = InStr(inquiry, "collaps", CompareMethod.Binary)
            If inferpos = 0 And c = 0 And va = 0 And vb = 0 Then
                saveitprob(9) = saveitprob(9) + 15
            End If
        End If

        inferpos = InStr(inquiry, "gait", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) - 1
        End If

        ' This case-sensitive fever check stacks with the lowercased one further down. "fever"
        ' gives slot 6 four points in total, while "Fever" matches only the later check and gives
        ' three.
        inferpos = InStr(inquiry, "fever", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(6) = saveitprob(6) + 1
        End If

        '25dec2015
        inferpos = InStr(inquiry, "symptoms continue and worsen over days", CompareMethod.Binary)
        ' A worsening course shifts weight toward slots 6, 7 and 8 and away from the rest, with
        ' slots 3 and 9 losing the most.
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) - 1
            saveitprob(2) = saveitprob(2) - 1
            saveitprob(3) = saveitprob(3) - 2
            saveitprob(4) = saveitprob(4) - 1
            saveitprob(5) = saveitprob(5) - 1
            saveitprob(6) = saveitprob(6) + 1
            saveitprob(7) = saveitprob(7) + 2
            saveitprob(8) = saveitprob(8) + 2
            saveitprob(9) = saveitprob(9) - 2
        End If

        y = 1
        Do Until saveword(y) = ""
            saveitprob(1) = saveitprob(1) + (InferonK("migraine", saveword(y)))
            saveitprob(2) = saveitprob(2) + (InferonK("YJ", saveword(y)))
            saveitprob(3) = saveitprob(3) + (InferonK("aneurysm", saveword(y)))
            saveitprob(4) = saveitprob(4) + (InferonK("bleeding", saveword(y)))
            saveitprob(5) = saveitprob(5) + (InferonK("psychiatric", saveword(y)))
            saveitprob(6) = saveitprob(6) + (InferonK("B6", saveword(y)))
            saveitprob(7) = saveitprob(7) + (InferonK("51", saveword(y)))
            saveitprob(8) = saveitprob(8) + (InferonK("immune", saveword(y)))
            saveitprob(9) = saveitprob(9) + (InferonK("TIA", saveword(y)))

            y = y + 1
        Loop

        ' InferonL is called once per category with the word count saved at entry, not once per
        ' word.
        saveitprob(1) = saveitprob(1) + (InferonL("migraine", haveanidea))
        saveitprob(2) = saveitprob(2) + (InferonL("YJ", haveanidea))
        saveitprob(3) = saveitprob(3) + (InferonL("aneurysm", haveanidea))
        saveitprob(4) = saveitprob(4) + (InferonL("bleeding", haveanidea))
        saveitprob(5) = saveitprob(5) + (InferonL("psychiatric", haveanidea))
        saveitprob(6) = saveitprob(6) + (InferonL("B6", haveanidea))
        saveitprob(7) = saveitprob(7) + (InferonL("51", haveanidea))
        saveitprob(8) = saveitprob(8) + (InferonL("immune", haveanidea))
        saveitprob(9) = saveitprob(9) + (InferonL("TIA", haveanidea))

        ' From here, history phrases add fixed points to one slot each. These first checks are
        ' case sensitive substring tests, so "triggered" counts toward slot 1 but "Trigger" does
        ' not.
        inferpos = InStr(inquiry, "history of allergy", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) + 1
        End If
        inferpos = InStr(inquiry, "family history of migraines", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) + 1
        End If
        inferpos = InStr(inquiry, "trigger", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) + 2
        End If

        inferpos = InStr(inquiry, "history of tumor", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) + 1
        End If
        inferpos = InStr(inquiry, "first and continual event", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) + 1
        End If
        inferpos = InStr(inquiry, "vomiting in the morning/s", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) + 1
        End If
        inferpos = InStr(inquiry, "awakening at night because of headache", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) + 1
        End If
        inferpos = InStr(inquiry, "large head", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(2) = saveitprob(2) + 1
        End If
        inferpos = InStr(inquiry, "family history of aneurysms", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        inferpos = InStr(inquiry, "dizziness during or following heavy lifting", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        inferpos = InStr(inquiry, "aneurysms in family", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        inferpos = InStr(inquiry, "headache pain behind eye/s", CompareMethod.Binary) 'rightside 16apr2011
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        inferpos = InStr(inquiry, "sensation of drowning", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        inferpos = InStr(inquiry, "heat flowing throughout the head", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 1
        End If
        ' From this check on, the inquiry is lowercased first, so "Recurrent TIAs" matches. This
        ' works only because the search literals are all lowercase.
        inferpos = InStr(LCase(inquiry), "recurrent tias", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(3) = saveitprob(3) + 3
        End If
        inferpos = InStr(LCase(inquiry), "fever", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(6) = saveitprob(6) + 3
        End If
        ' The long white cell phrase must appear word for word, apart from letter case.
        inferpos = InStr(LCase(inquiry), "blood: white cell count elevated or high", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(6) = saveitprob(6) + 3
        End If

        ' The second search runs only when "vision" is absent, so inferpos ends nonzero if either
        ' word appears, and slot 6 loses at most one point.
        inferpos = InStr(LCase(inquiry), "vision", CompareMethod.Binary)
        If inferpos = 0 Then
            inferpos = InStr(LCase(inquiry), "visual", CompareMethod.Binary)
        End If
        If inferpos > 0 Then
            saveitprob(6) = saveitprob(6) - 1
        End If

        ' Slot 2 gains a point only when a child or baby word and a vision or visual word both
        ' appear. The vision test is repeated because the child search overwrote inferpos.
        inferpos = InStr(LCase(inquiry), "child", CompareMethod.Binary)
        If inferpos = 0 Then
            inferpos = InStr(LCase(inquiry), "baby", CompareMethod.Binary)
        End If
        If inferpos > 0 Then
            inferpos = InStr(LCase(inquiry), "vision", CompareMethod.Binary)
            If inferpos = 0 Then
                inferpos = InStr(LCase(inquiry), "visual", CompareMethod.Binary)
            End If
            If inferpos > 0 Then
                saveitprob(2) = saveitprob(2) + 1
            End If
        End If

        ' This is a substring match on the lowercased text, so "Female" counts as well.
        inferpos = InStr(LCase(inquiry), "female", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) + 1
        End If

        ' This phrase is matched case sensitively, including its hyphen. It moves 2 toward slot 5
        ' and 1 away from each of the other eight, widening slot 5's lead by 3.
        inferpos = InStr(inquiry, "non-epileptic seizure", CompareMethod.Binary)
        If inferpos > 0 Then
            saveitprob(1) = saveitprob(1) - 1
            saveitprob(2) = saveitprob(2) - 1
            saveitprob(3) = saveitprob(3) - 1
            saveitprob(4) = saveitprob(4) - 1
            saveitprob(5) = saveitprob(5) + 2
            saveitprob(6) = saveitprob(6) - 1
            saveitprob(7) = saveitprob(7) - 1
            saveitprob(8) = saveitprob(8) - 1
            saveitprob(9) = saveitprob(9) - 1
        End If

        ' gsavea1ptr is module-level and is assigned immediately before each SortShortList call,
        ' so any change to the sort bound has to stay ahead of the call.
        gsavea1ptr = 10 'sort only the whole set of disease elements
        SortShortList()

        ' Consider: most known well -> detail diseases
        y = 1
        ' Walks consecutive word pairs, which is why the loop tests the next entry. Words A, B, C
        ' give the pairs (A,B) and (B,C), and a single word gives no pass at all. Each pair is
        ' converted per category, and a hit in that category's pattern text adds 1.
        Do Until saveword(y + 1) = ""
            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "migraine")
            ' The empty check matters because InStr with an empty search string returns 1 for any
            ' non-empty text, which would award a point on every pass.
            If gspecial1 <> "" Then
                inferpos = InStr(gpatternmigraine, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(1) = saveitprob(1) + 1
                End If
            End If

            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "tumor")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatterntumour, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(2) = saveitprob(2) + 1
                End If
            End If

            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "aneurysm")
            If gspecial1 <> "" Then
                inferpos = InStr(usegpatternaneurysm, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(3) = saveitprob(3) + 1
                End If
            End If
            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "bleeding")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatternbleeding, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(4) = saveitprob(4) + 1
                End If
            End If
            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "TIA")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatternTIA, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(9) = saveitprob(9) + 1
                End If
            End If
            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "infection")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatterninfection, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(6) = saveitprob(6) + 1
                End If
            End If

            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "psychiatric")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatternpsychiatric, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(5) = saveitprob(5) + 1
                End If
            End If

            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "immune")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatternimmune, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(8) = saveitprob(8) + 1
                End If
            End If
            gspecial1 = ConvertBrainSympsToHighLevel("formhlinquiry", saveword(y), saveword(y + 1), "disease")
            If gspecial1 <> "" Then
                inferpos = InStr(gpatterndisease, gspecial1, CompareMethod.Binary)
                If inferpos > 0 Then
                    saveitprob(7) = saveitprob(7) + 1
                End If
            End If
            y = y + 1
        Loop

        tstring2b = InferonM(haveanidea)

        ' Like InferonI, InferonN takes no arguments; it runs after InferonM and before the
        ' InferonO pass.
        InferonN()

        ' Consider: condition names
        saveitprob(1) = saveitprob(1) + (InferonO("M", inquiry))
        ' InferonO, the last scoring pass, receives each letter code with the whole inquiry, once
        ' per category.
        saveitprob(2) = saveitprob(2) + (InferonO("T", inquiry))
        saveitprob(3) = saveitprob(3) + (InferonO("A", inquiry))
        saveitprob(4) = saveitprob(4) + (InferonO("B", inquiry))
        saveitprob(5) = saveitprob(5) + (InferonO("P", inquiry))
        saveitprob(6) = saveitprob(6) + (InferonO("I", inquiry))
        saveitprob(7) = saveitprob(7) + (InferonO("D", inquiry))
        saveitprob(8) = saveitprob(8) + (InferonO("S", inquiry))
        saveitprob(9) = saveitprob(9) + (InferonO("Z", inquiry))

        gsavea1ptr = 10 'sort only the whole set of possible diseases
        ' The second sort runs after every adjustment, so the ordering copied out below reflects
        ' all passes.
        SortShortList()

        ' Codes and scores are copied pairwise into ginf007 and ginf007val, which were cleared at
        ' entry and are how callers read the outcome. Ten slots are copied, matching the sort
        ' bound.
        For y = 1 To 10
            ginf007(y) = saveitkeysymp(y)
            ginf007val(y) = saveitprob(y)
        Next

    End Function

End Module
