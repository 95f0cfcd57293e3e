' Scores and adjusts the current diagnosis candidates, and acts on user rules stored in
' DecisionLaws. IdentifyMostLikelyCategories reads the comma-separated categories of up to ten
' candidates listed in saveitpat. It counts how often each category recurs, in glikelycategories
' and glikelycategoriesmeasure, and fills the gbestcategory globals from those counts.
' CheckForConversation and RulesProcessor walk DecisionLaws, a 1-based list that ends at the first
' empty entry; when a rule's clauses match the inquiry and patient, they offer a conversation or
' pass a message to DecideIfShowMessage, and both do nothing unless guseuserrules is set.
' RuleProcessorDecisionMaking makes two passes over the same rules and scales saveitsingle for the
' candidates in saveitpat, so those lists must be filled before it runs.
Partial Module MainModule1
    ''' <summary>
    ''' Holds the result of RuleProcessorInquiryCheck for the rule that RulesProcessor is currently
    ''' examining; it is overwritten for every rule with an IF-INQUIRY-CONTAINS clause and is read
    ''' only right after being set.
    ''' </summary>
    Private remedy As Boolean

    ''' <summary>
    ''' Rebuilds the category tally from scratch on each call, so no counts carry over from an
    ''' earlier call, then picks up to five categories by count.
    ''' </summary>
    Public Sub IdentifyMostLikelyCategories()
        Dim temp1 As String = ""
        Dim temp2 As String = ""
        Dim temp3 As String = ""
        Dim temp4 As String = ""
        Dim temp5 As String = ""
        Dim temp01 As Short = 1
        Dim temp4check1 As Boolean

        ' Array.Clear sets the string slots to Nothing, which VB compares equal to "", so every
        ' cleared slot ends the While scans below; the lists are used from index 1, and slot 0 is
        ' never touched.
        Array.Clear(glikelycategories, 0, glikelycategories.Length)
        Array.Clear(glikelycategoriesmeasure, 0, glikelycategoriesmeasure.Length)
        ' b1 walks the candidate list and b2 holds comma positions. b3 is always the next free
        ' slot in glikelycategories, so new categories are appended without rescanning.
        Dim b1 As Integer = 1
        Dim b2 As Integer = 1
        Dim b3 As Integer = 1
        ' Looks at no more than the first ten candidates (indices 1 to 10) and stops earlier at
        ' the first zero entry in saveitpat.
        While saveitpat(b1) <> 0 And b1 < 11
            ' Field "04" of the candidate's element holds its categories; a candidate whose field
            ' is empty adds nothing to the tally.
            temp1 = GetFieldFromMain(elements(saveitpat(b1)), "04")
            If temp1 <> "" Then
                temp2 = ""
                temp3 = ""
                temp4 = ""
                temp5 = ""
                temp4check1 = False
                Dim temp4check2 As Boolean = False
                Dim temp4check3 As Boolean = False
                Dim temp4check4 As Boolean = False
                Dim temp4check5 As Boolean = False
                temp1 = TranslateDescription(temp1)
                ' The translated text is peeled apart one comma at a time into temp1 to temp5,
                ' with each remainder capped at 3200 characters; for "A, B, C", temp1 is "A",
                ' temp2 is " B" and temp3 is " C" until the Trim calls below.
                b2 = InStr(temp1, ",")
                If b2 > 0 Then
                    temp2 = Mid(temp1, b2 + 1, 3200)
                    temp1 = Mid(temp1, 1, b2 - 1)
                End If
                If temp2 <> "" Then
                    b2 = InStr(temp2, ",")
                    If b2 > 0 Then
                        temp3 = Mid(temp2, b2 + 1, 3200)
                        temp2 = Mid(temp2, 1, b2 - 1)
                    End If
                End If
                If temp3 <> "" Then
                    b2 = InStr(temp3, ",")
                    If b2 > 0 Then
                        temp4 = Mid(temp3, b2 + 1, 3200)
                        temp3 = Mid(temp3, 1, b2 - 1)
                    End If
                End If

                If temp4 <> "" Then
                    b2 = InStr(temp4, ",")
                    If b2 > 0 Then
                        temp5 = Mid(temp4, b2 + 1, 3200)
                        temp4 = Mid(temp4, 1, b2 - 1)
                    End If
                End If
                If temp5 <> "" Then
                    b2 = InStr(temp5, ",")
                    If b2 > 0 Then
                        ' Only five categories per candidate are kept: anything after a fifth
                        ' comma is discarded, so "A,B,C,D,E,F" yields E as temp5 and loses F.
                        temp5 = Mid(temp5, 1, b2 - 1)
                    End If
                End If

                ' Trimming lets " B" from one candidate match "B" from another, since the
                ' comparisons below are exact.
                temp1 = Trim(temp1)
                temp2 = Trim(temp2)
                temp3 = Trim(temp3)
                temp4 = Trim(temp4)
                temp5 = Trim(temp5)
                temp01 = 1
                ' Scans every category already tallied. Each of the five parts that equals an
                ' existing entry adds one to that entry's count and is marked as found, so it is
                ' not appended again.
                While glikelycategories(temp01) <> ""
                    If glikelycategories(temp01) = temp1 Then
                        glikelycategoriesmeasure(temp01) = glikelycategoriesmeasure(temp01) + 1
                        temp4check1 = True
                    End If
                    If temp2 <> "" Then
                        If glikelycategories(temp01) = temp2 Then
                            glikelycategoriesmeasure(temp01) = glikelycategoriesmeasure(temp01) + 1
                            temp4check2 = True
                        End If
                    End If
                    If temp3 <> "" Then
                        If glikelycategories(temp01) = temp3 Then
                            glikelycategoriesmeasure(temp01) = glikelycategoriesmeasure(temp01) + 1
                            temp4check3 = True
                        End If
                    End If
                    If temp4 <> "" Then
                        If glikelycategories(temp01) = temp4 Then
                            glikelycategoriesmeasure(temp01) = glikelycategoriesmeasure(temp01) + 1
                            temp4check4 = True
                        End If
                    End If
                    If temp5 <> "" Then
                        If glikelycategories(temp01) = temp5 Then
                            glikelycategoriesmeasure(temp01) = glikelycategoriesmeasure(temp01) + 1
                            temp4check5 = True
                        End If
                    End If
                    temp01 = temp01 + 1
                End While
                ' Parts not found are appended after the scan with a count of 1. Example:
                ' candidate A gives "X, Y" and candidate B gives "Y, Z"; after A the list is X=1,
                ' Y=1, and after B it is X=1, Y=2, Z=1.
                If temp4check1 = False Then
                    glikelycategories(b3) = temp1
                    glikelycategoriesmeasure(b3) = 1
                    b3 = b3 + 1
                End If
                If temp2 <> "" And temp4check2 = False Then
                    glikelycategories(b3) = temp2
                    glikelycategoriesmeasure(b3) = 1
                    b3 = b3 + 1
                End If
                If temp3 <> "" And temp4check3 = False Then
                    glikelycategories(b3) = temp3
                    glikelycategoriesmeasure(b3) = 1
                    b3 = b3 + 1
                End If
                If temp4 <> "" And temp4check4 = False Then
                    glikelycategories(b3) = temp4
                    glikelycategoriesmeasure(b3) = 1
                    b3 = b3 + 1
                End If
                If temp5 <> "" And temp4check5 = False Then
                    glikelycategories(b3) = temp5
                    glikelycategoriesmeasure(b3) = 1
                    b3 = b3 + 1
                End If
            End If
            b1 = b1 + 1
        End While
        ' Only gbestcategory1 is cleared here; gbestcategory2 to gbestcategory5 keep their earlier
        ' values unless an assignment below replaces them. Each entry, in list order, goes to the
        ' first slot whose running maximum it strictly exceeds and replaces that slot's holder
        ' without shifting it down. With X=1, Y=2, Z=1: X takes slot 1 (max 1), Y beats 1 and
        ' takes slot 1 (max 2), and Z fails slot 1 and takes slot 2. The result is Y then Z, with
        ' X not kept.
        gbestcategory1 = ""
        Dim bestcategory3 As String
        Dim haveknown As String = CStr(0)
        Dim haveknown2 As String = CStr(0)
        bestcategory3 = CStr(0)
        Dim bestcategory4 As String = CStr(0)
        Dim score5 As Short = 0
        Dim b1check As Boolean = False
        b1 = 1
        While glikelycategories(b1) <> ""
            b1check = False
            ' haveknown and the other running maxima are strings that start at "0", and VB
            ' compares them numerically with the Short counts. Ties never replace an earlier
            ' holder because the test is strict.
            If glikelycategoriesmeasure(b1) > haveknown Then
                haveknown = CStr(glikelycategoriesmeasure(b1))
                gbestcategory1 = glikelycategories(b1)
                b1check = True
            End If
            If Not b1check And glikelycategoriesmeasure(b1) > haveknown2 Then
                haveknown2 = CStr(glikelycategoriesmeasure(b1))
                gbestcategory2 = glikelycategories(b1)
                b1check = True
            End If
            If Not b1check And glikelycategoriesmeasure(b1) > bestcategory3 Then
                bestcategory3 = CStr(glikelycategoriesmeasure(b1))
                gbestcategory3 = glikelycategories(b1)
                b1check = True
            End If
            If Not b1check And glikelycategoriesmeasure(b1) > bestcategory4 Then
                bestcategory4 = CStr(glikelycategoriesmeasure(b1))
                gbestcategory4 = glikelycategories(b1)
                b1check = True
            End If
            If Not b1check And glikelycategoriesmeasure(b1) > score5 Then
                score5 = glikelycategoriesmeasure(b1)
                gbestcategory5 = glikelycategories(b1)
            End If
            b1 = b1 + 1
        End While
    End Sub

    ''' <summary>
    ''' Returns the input trimmed of spaces, with every tab character turned into a comma; for
    ''' example, "a&lt;tab&gt;b&lt;tab&gt;c" becomes "a,b,c".
    ''' </summary>
    Public Function RemoveCHR9ReplaceByComma(temp1 As String) As String
        Dim z As Integer
        ' Trim removes spaces only, so a leading or trailing tab survives it and becomes a leading
        ' or trailing comma.
        temp1 = Trim(temp1)
        z = InStr(1, temp1, Chr(9))
        Do While z > 0
            ' Each replacement rebuilds the string, keeping at most 100000 characters after the
            ' tab, and searches again from the start. The loop ends once no tab remains, and an
            ' empty input returns empty.
            temp1 = Mid(temp1, 1, z - 1) & "," & Mid(temp1, z + 1, 100000)
            z = InStr(1, temp1, Chr(9))
        Loop
        RemoveCHR9ReplaceByComma = temp1
    End Function
    ''' <summary>
    ''' Always returns an empty string. Its work is done through side effects: it asks whether to
    ''' run a matching conversation and records conversation titles in gconversationcheck.
    ''' </summary>
    Public Function CheckForConversation(inquiryis As String) As String
        CheckForConversation = ""
        If guseuserrules = False Then Exit Function
        Dim conversationcheck1 As String = ""
        Dim usediff As Boolean
        Dim b1 As Integer
        Dim temp11 As String = ""
        Dim temp1 As String = ""
        Dim add3 As Integer = 1
        ' add3 becomes the first empty slot of gconversationcheck, searched no further than slot
        ' 99.
        While gconversationcheck(add3) <> "" And add3 < 99
            add3 = add3 + 1
        End While
        Dim b6 As Integer = 1
        While DecisionLaws(b6) <> ""
            b1 = InStr(LCase(DecisionLaws(b6)), "then-conversation")
            If b1 > 0 Then
                ' The trigger phrase is the text inside the first bracket pair in the rule,
                ' whichever clause it belongs to. Because temp11 is declared outside the loop, a
                ' rule without "[" reuses the phrase from an earlier rule.
                b1 = InStr(DecisionLaws(b6), "[")
                If b1 > 0 Then temp11 = Mid(DecisionLaws(b6), b1 + 1, 32000)
                b1 = InStr(temp11, "]")
                If b1 > 0 Then temp11 = Mid(temp11, 1, b1 - 1)
                temp11 = Trim(temp11)
                ' The rule goes on only if the phrase occurs somewhere in inquiryis.
                b1 = InStr(inquiryis, temp11)
                If b1 > 0 Then
                    usediff = True
                    ' A patient-is[...] clause restricts the rule: usediff then stays true only if
                    ' the bracketed word is one of the ten listed and the matching patient flag is
                    ' set, so an unlisted word blocks the rule. The offset 11 skips "patient-is[".
                    b1 = InStr(LCase(DecisionLaws(b6)), "patient-is[")
                    If b1 > 0 Then
                        Dim temp2 As String = Mid(DecisionLaws(b6), b1 + 11, 32000)
                        b1 = InStr(temp2, "]")
                        If b1 > 0 Then temp2 = Mid(temp2, 1, b1 - 1)
                        usediff = False
                        If temp2 = "neonate" And gpatientisaneonate = True Then usediff = True
                        If temp2 = "baby" And gpatientisababy = True Then usediff = True
                        If temp2 = "child" And gpatientisachild = True Then usediff = True
                        If temp2 = "elderly" And gpatientiselderly = True Then usediff = True
                        If temp2 = "male" And gpatientisaman = True Then usediff = True
                        If temp2 = "female" And gpatientisawoman = True Then usediff = True
                        If temp2 = "pregnant" And gpatientispregnant = True Then usediff = True
                        If temp2 = "diabetic" And gpatientisdiabetic = True Then usediff = True
                        If temp2 = "dialysis" And gpatientisondialysis = True Then usediff = True
                        If temp2 = "reduced immunity" And gpatienthasreducedimmunity = True Then usediff = True
                    End If
                    If usediff = True Then
                        ' The conversation title follows "then-conversation[" (18 characters) and
                        ' runs up to the first "]" after it; it is translated before use.
                        b1 = InStr(LCase(DecisionLaws(b6)), "then-conversation[")
                        If b1 > 0 Then
                            conversationcheck1 = Mid(DecisionLaws(b6), b1 + 18, 32000)
                        End If
                        b1 = InStr(conversationcheck1, "]")
                        If b1 > 0 Then
                            conversationcheck1 = Mid(conversationcheck1, 1, b1 - 1)
                        End If
                        conversationcheck1 = TranslateDescription(conversationcheck1)
                        ' The Yes/No prompt is shown only the first time a title is seen; a title
                        ' already in gconversationcheck clears skipnext.
                        Dim skipnext As Boolean = True
                        Dim jjj As Integer = 1
                        While gconversationcheck(jjj) <> ""
                            If gconversationcheck(jjj) = conversationcheck1 Then
                                skipnext = False
                            End If
                            jjj = jjj + 1
                        End While
                        ' The title is recorded even when it is a repeat. Once slot 99 is reached,
                        ' add3 stays at 99, so later titles keep overwriting that slot.
                        gconversationcheck(add3) = conversationcheck1
                        add3 = add3 + 1
                        If add3 > 99 Then add3 = 99
                        If skipnext = True Then
                            temp1 = "There is a conversation titled '" & conversationcheck1 & "'. Do you wish to invoke conversation?"
                            ' gmessageboxshown is true only while the Yes/No dialog is open.
                            gmessageboxshown = True
                            Dim result As String = CStr(MsgBox(temp1, vbYesNo))
                            gmessageboxshown = False
                            ' MsgBox returns 6 (vbYes) for Yes. The string result is compared
                            ' numerically, and the conversation runs only on Yes.
                            If result = 6 Then
                                Dim temp4 As String = ExecuteConversation(conversationcheck1)
                            End If
                        End If
                    End If
                End If
            End If
            b6 = b6 + 1
        End While
    End Function

    ''' <summary>
    ''' Checks every active rule that has an IF-INQUIRY-CONTAINS clause against the inquiry,
    ''' patient, age, history and medications, and hands the THEN-INFORM text of each rule that
    ''' passes to DecideIfShowMessage. Always returns an empty string.
    ''' </summary>
    Public Function RulesProcessor(inquiryis As String, medicationsis As String, historyis As String, patageis As String) As String
        ' With Resume Next, an error carries execution on to the next statement instead of leaving
        ' the function; a check call that fails this way leaves its result variable unchanged.
        On Error Resume Next
        Dim b1 As Integer
        RulesProcessor = ""
        If guseuserrules = False Then Exit Function
        Dim rulecount = 1
        While DecisionLaws(rulecount) <> ""
            ' Rules whose first character is an apostrophe are skipped.
            If Mid(DecisionLaws(rulecount), 1, 1) <> "'" Then
                Dim temp1 As String
                ' Keywords are located in an uppercased copy, while text is cut from the original
                ' rule, so the message keeps its original case.
                temp1 = UCase(DecisionLaws(rulecount))
                b1 = InStr(temp1, "IF-INQUIRY-CONTAINS")
                If b1 > 0 Then
                    remedy = RuleProcessorInquiryCheck(DecisionLaws(rulecount), inquiryis)
                    If remedy = True Then
                        Dim patientisreview As Boolean
                        patientisreview = True
                        ' Each later clause is optional: when PATIENT-IS, PATIENT-AGE,
                        ' HISTORY-INCLUDES or MEDICATION is absent, patientisreview stays true and
                        ' the next check runs. The first check that fails stops the rule.
                        b1 = InStr(temp1, "PATIENT-IS[")
                        If b1 > 0 Then
                            patientisreview = RuleProcessorPatientIs(DecisionLaws(rulecount))
                        End If
                        If patientisreview = True Then
                            b1 = InStr(temp1, "PATIENT-AGE[")
                            If b1 > 0 Then
                                patientisreview = RuleProcessorAgeCheck(DecisionLaws(rulecount), patageis)
                            End If
                            If patientisreview = True Then
                                b1 = InStr(temp1, "HISTORY-INCLUDES[")
                                If b1 > 0 Then
                                    patientisreview = RuleProcessorHistoryCheck(DecisionLaws(rulecount), historyis)
                                End If
                                If patientisreview = True Then
                                    b1 = InStr(temp1, "MEDICATION[")
                                    If b1 > 0 Then
                                        patientisreview = RuleProcessorMedicationsCheck(DecisionLaws(rulecount), medicationsis)
                                    End If
                                    b1 = InStr(temp1, "THEN-INFORM")
                                    If b1 > 0 And patientisreview = True Then
                                        ' The offset 12 skips "THEN-INFORM" plus its opening
                                        ' bracket. The message runs to the first "]" after it;
                                        ' without one, nothing is passed on.
                                        temp1 = Mid(DecisionLaws(rulecount), b1 + 12, 3200)
                                        b1 = InStr(temp1, "]")
                                        If b1 > 0 Then
                                            temp1 = Mid(temp1, 1, b1 - 1)
                                            temp1 = TranslateDescription(temp1)
                                            ' gmessagefromrules is raised only for the duration of
                                            ' the DecideIfShowMessage call. glisamsgaskyesorno is
                                            ' cleared before the call and not restored.
                                            gmessagefromrules = True
                                            glisamsgaskyesorno = False
                                            DecideIfShowMessage(temp1)
                                            gmessagefromrules = False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            rulecount = rulecount + 1
        End While
    End Function
    ''' <summary>
    ''' Adjusts the scores in saveitsingle for candidates named by rules. Every
    ''' IF-INQUIRY-CONTAINS-SYMPTOMS rule runs first, then every IF-INQUIRY-NOT-CONTAIN rule, so
    ''' adjustments from both passes compound on the same candidate.
    ''' </summary>
    Public Sub RuleProcessorDecisionMaking()
        ' Any runtime error jumps to the end label and abandons all remaining rules in both
        ' passes; adjustments already made stay in place.
        On Error GoTo jumphere1
        Dim b1 As Integer
        Dim commandis As String
        Dim amendment As String
        If guseuserrules = False Then Exit Sub
        Dim rulecount = 1
        Dim b123 As Integer
        Dim temp4 As Boolean
        Dim temp1 As String
        Dim temp5 As Boolean
        Dim temp6 As String
        While DecisionLaws(rulecount) <> ""
            temp1 = UCase(DecisionLaws(rulecount))
            b1 = InStr(temp1, UCase("IF-INQUIRY-CONTAINS-SYMPTOMS["))
            If b1 > 0 Then
                temp1 = TranslateDescription(temp1)
                ' commandis is the text after a Chr(1) followed by "15", ending two characters
                ' before the next Chr(1). It is used only in trace lines and keeps the previous
                ' rule's value when the marker is missing.
                b1 = InStr(temp1, Chr(1) & "15")
                If b1 > 0 Then
                    commandis = Mid(temp1, b1 + 3, 3200)
                    b1 = InStr(commandis, Chr(1))
                    If b1 > 0 Then
                        commandis = Mid(commandis, 1, b1 - 2)
                    End If
                End If
                temp1 = UCase(temp1)
                Dim actryit = True
                Dim haveknown As String = ""
                Dim haveknown1 As String = ""
                Dim haveknown2 As String = ""
                b1 = InStr(temp1, UCase("IF-INQUIRY-CONTAINS-SYMPTOMS["))
                ' The symptom list starts after "IF-INQUIRY-CONTAINS-SYMPTOMS[" (29 characters).
                ' amendment gets everything after the rule's first "]", where the optional clauses
                ' follow.
                haveknown = Mid(temp1, b1 + 29, 32000)
                b1 = InStr(temp1, "]")
                If b1 > 0 Then
                    amendment = Mid(temp1, b1 + 1, 32000)
                End If
                b1 = InStr(haveknown, "]")
                If b1 > 0 Then
                    haveknown = Mid(haveknown, 1, b1 - 1)
                    ParseUsingComma(haveknown)
                    b123 = 1
                    ' Every listed word must appear in the uppercased original inquiry; since
                    ' temp1 is uppercase too, the match ignores case. One missing word clears
                    ' actryit.
                    While word(b123) <> ""
                        b1 = InStr(UCase(goriginalinquiry), word(b123))
                        If b1 = 0 Then actryit = False
                        b123 = b123 + 1
                    End While

                    If actryit = True Then
                        temp1 = amendment
                        ' ESPECIALLY-RELEVANT-CONTAINS[ is optional, and its words are checked
                        ' against ganalysis1especially in the same way. amendment is then advanced
                        ' past its "]", so this clause must come before HISTORY-CONTAINS for that
                        ' clause to be found in the remaining text.
                        b1 = InStr(temp1, "ESPECIALLY-RELEVANT-CONTAINS[")
                        If b1 > 0 Then
                            haveknown1 = Mid(temp1, b1 + 29, 32000)
                            b1 = InStr(temp1, "]")
                            If b1 > 0 Then
                                amendment = Mid(temp1, b1 + 1, 32000)
                            End If
                            b1 = InStr(haveknown1, "]")
                            If b1 > 0 Then
                                haveknown1 = Mid(haveknown1, 1, b1 - 1)
                                ParseUsingComma(haveknown1)
                                b123 = 1
                                While word(b123) <> ""
                                    b1 = InStr(UCase(ganalysis1especially), word(b123))
                                    If b1 = 0 Then actryit = False
                                    b123 = b123 + 1
                                End While
                            End If
                        End If
                        If actryit = True Then
                            temp1 = amendment
                            b1 = InStr(temp1, "HISTORY-CONTAINS[")
                            If b1 > 0 Then
                                haveknown2 = Mid(temp1, b1 + 17, 32000)
                                b1 = InStr(temp1, "]")
                                If b1 > 0 Then
                                    ' After this, temp1 holds only the text past the history
                                    ' clause's "]", which is where IMPROVE or REDUCE is then
                                    ' looked for. Without a history clause, temp1 is still the
                                    ' whole amendment.
                                    temp1 = Mid(temp1, b1 + 1, 32000)
                                End If
                                b1 = InStr(haveknown2, "]")
                                If b1 > 0 Then
                                    haveknown2 = Mid(haveknown2, 1, b1 - 1)
                                End If
                                ParseUsingComma(haveknown2)
                                b123 = 1
                                While word(b123) <> ""
                                    b1 = InStr(UCase(ganalysis1history), word(b123))
                                    If b1 = 0 Then actryit = False
                                    b123 = b123 + 1
                                End While
                            End If
                        End If
                    End If
                    If actryit = True Then
                        ' 8 and 7 skip "IMPROVE[" and "REDUCE[". If both appear, the REDUCE target
                        ' is used and both adjustments are applied to it, improve first. Each rule
                        ' starts with neither adjustment.
                        temp5 = False
                        temp4 = False
                        b1 = InStr(temp1, "IMPROVE")
                        If b1 > 0 Then
                            temp5 = True
                            temp6 = Mid(temp1, b1 + 8, 3200)
                        End If
                        b1 = InStr(temp1, "REDUCE")
                        If b1 > 0 Then
                            temp4 = True
                            temp6 = Mid(temp1, b1 + 7, 3200)
                        End If

                        If temp5 = True Or temp4 = True Then
                            ' The target runs from after IMPROVE[ or REDUCE[ up to the next "]".
                            ' It is translated, uppercased and compared with each candidate's
                            ' translated, uppercased illness name; without a "]", nothing changes.
                            b1 = InStr(temp6, "]")
                            If b1 > 0 Then
                                temp6 = Mid(temp6, 1, b1 - 1)
                                temp6 = TranslateDescription(temp6)
                                temp6 = UCase(temp6)
                                Dim kj = 1
                                While saveitpat(kj) <> 0
                                    ' Every candidate whose name matches is adjusted, not just the
                                    ' first. Improve moves a score halfway to 1 and reduce halves
                                    ' it: 0.4 becomes 0.7 or 0.2, and 0.35 when both apply.
                                    If UCase(TranslateDescription(illness(saveitpat(kj)))) = temp6 Then
                                        If temp5 = True Then
                                            saveitsingle(kj) = (saveitsingle(kj) + 1) / 2
                                        End If
                                        If temp4 = True Then
                                            saveitsingle(kj) = saveitsingle(kj) / 2
                                        End If
                                        ' Trace lines are written only when gtraceillnessname is
                                        ' set, and they carry the score after this rule's change.
                                        If gtraceillnessname <> "" Then
                                            TraceAlgorithmResults(kj, "Rule Applied " & commandis, saveitsingle(kj), "")
                                        End If
                                    End If
                                    kj = kj + 1
                                End While
                            End If
                        End If
                    End If
                End If
            End If
            rulecount = rulecount + 1
        End While
        ' The second pass handles rules that fire when a phrase is absent from the inquiry; it
        ' runs only after all symptom rules are done.
        rulecount = 1
        While DecisionLaws(rulecount) <> ""
            temp1 = UCase(DecisionLaws(rulecount))
            b1 = InStr(temp1, UCase("IF-INQUIRY-NOT-CONTAIN["))
            If b1 > 0 Then
                temp1 = TranslateDescription(temp1)
                b1 = InStr(temp1, Chr(1) & "15")
                If b1 > 0 Then
                    commandis = Mid(temp1, b1 + 3, 3200)
                    b1 = InStr(commandis, Chr(1))
                    If b1 > 0 Then
                        commandis = Mid(commandis, 1, b1 - 2)
                    End If
                End If
                temp1 = UCase(temp1)
                Dim actryit = True
                Dim haveknown As String = ""
                Dim haveknown1 As String = ""
                Dim haveknown2 As String = ""
                b1 = InStr(temp1, UCase("IF-INQUIRY-NOT-CONTAIN["))
                ' The offset 23 skips "IF-INQUIRY-NOT-CONTAIN[". Unlike the first pass, the
                ' bracket text is one trimmed phrase rather than a comma list, and no other
                ' clauses are checked.
                haveknown = Mid(temp1, b1 + 23, 32000)
                b1 = InStr(temp1, "]")
                If b1 > 0 Then
                    amendment = Mid(temp1, b1 + 1, 32000)
                End If
                b1 = InStr(haveknown, "]")
                If b1 > 0 Then
                    haveknown = Mid(haveknown, 1, b1 - 1)
                    haveknown = Trim(haveknown)
                    ' The rule fires only when the phrase is absent from the uppercased inquiry;
                    ' for example, NOT-CONTAIN[FEVER] fires for "cough and headache" but not for
                    ' "high fever".
                    b1 = InStr(UCase(goriginalinquiry), UCase(haveknown))
                    If b1 = 0 Then
                        actryit = True
                    Else
                        actryit = False
                    End If
                    ' IMPROVE or REDUCE is looked for in everything after the rule's first "]",
                    ' and the adjustment below works as in the first pass.
                    temp1 = amendment
                    If actryit = True Then
                        temp5 = False
                        temp4 = False
                        b1 = InStr(temp1, "IMPROVE")
                        If b1 > 0 Then
                            temp5 = True
                            temp6 = Mid(temp1, b1 + 8, 3200)
                        End If
                        b1 = InStr(temp1, "REDUCE")
                        If b1 > 0 Then
                            temp4 = True
                            temp6 = Mid(temp1, b1 + 7, 3200)
                        End If
                        If temp5 = True Or temp4 = True Then
                            b1 = InStr(temp6, "]")
                            If b1 > 0 Then
                                temp6 = Mid(temp6, 1, b1 - 1)
                                temp6 = TranslateDescription(temp6)
                                temp6 = UCase(temp6)
                                Dim kj = 1
                                While saveitpat(kj) <> 0
                                    If UCase(TranslateDescription(illness(saveitpat(kj)))) = temp6 Then
                                        If temp5 = True Then
                                            saveitsingle(kj) = (saveitsingle(kj) + 1) / 2
                                        End If
                                        If temp4 = True Then
                                            saveitsingle(kj) = saveitsingle(kj) / 2
                                        End If
                                        If gtraceillnessname <> "" Then
                                            TraceAlgorithmResults(kj, "Rule Applied " & commandis, saveitsingle(kj), "")
                                        End If
                                    End If
                                    kj = kj + 1
                                End While
                            End If
                        End If
                    End If
                End If
            End If
            rulecount = rulecount + 1
        End While

' Both the normal end of the second pass and any error land here, leaving the sub with no further
' work.
jumphere1:
    End Sub

End Module
