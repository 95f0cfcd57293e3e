' Builds a text report in Text22 showing how each comma-separated item of the original inquiry
' relates to the text of one pattern. ShowMatches first trims and lowercases each item into
' temparrayinquiry, and marks in temparraymatched the items found as substrings of
' gxlatedpattern(pnumber). Later passes walk the same two arrays. One lists unmatched items that
' an enabled keyword filter lets through, one lists every unmatched item, and one flags items that
' IsThereAnAlternateMatch accepts through other terms. The arrays, nl and the gf filter flags are
' shared class state, and every pass stops at the first empty inquiry entry, so the first pass
' must run before the others.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Text22 for the pattern at index pnumber of gxlatedpattern. Sections appear in the
    ''' order matched, allowed by filter, not matched, then considered as matched, and each is
    ''' separated from the one before it by three line breaks.
    ''' </summary>
    Private Sub ShowMatches(ByVal pnumber As Short)
        ' Cleared first because every section appends to Text22, and the early sections test it
        ' for empty to decide whether a separator is needed.
        Text22.Text = ""

        ' nl is shared state, assigned here so that every concatenation below uses the same
        ' carriage-return and line-feed pair.
        nl = vbNewLine

        ' Both arrays must be cleared because each loop stops at the first empty entry and treats
        ' 0 as unmatched. Without this, leftover entries from an earlier call with more items
        ' would be read as part of this inquiry.
        Array.Clear(temparrayinquiry, 0, temparrayinquiry.Length)
        Array.Clear(temparraymatched, 0, temparraymatched.Length)

        ' The first loop reads word from index 1 up to its first empty entry straight after this
        ' call, so the inquiry items must be in word at this point.
        ParseUsingComma(goriginalinquiry)

        Dim counter As Short = 1
        ' In Visual Basic, Nothing compares equal to "", so a cleared slot after the last item
        ' ends the loop just as an empty string would. Index 0 is never used.
        While word(counter) <> ""

            ' The trimmed value is written back into word, so the matched list and the abdomen
            ' filter show it without surrounding spaces.
            word(counter) = Trim(word(counter))
            ' The lowercased copy is what every later pass compares, so those passes are
            ' case-insensitive on the inquiry side.
            temparrayinquiry(counter) = LCase(word(counter))

            ' This is a case-insensitive substring test. For the inquiry "Fever, Dry Cough" and
            ' the pattern "High FEVER and cough", fever gives fp > 0 and is listed, while "dry
            ' cough" is not contained in the pattern, gives 0 and stays unmatched. An item also
            ' counts as found when it appears inside a longer word.
            Dim fp As Short = InStr(LCase(gxlatedpattern(pnumber)), LCase(word(counter)))
            If fp > 0 Then
                ' The header is added only before the first matched item.
                If Text22.Text = "" Then
                    Text22.Text = "Inquiry items matched" & nl
                End If
                ' Matched items are shown in the user's original case, while most later sections
                ' show the lowercased copy.
                Text22.Text = Text22.Text & nl & "  " & word(counter)
                ' 1 flags the item as found directly; every later pass tests for 0 to pick the
                ' items still unmatched.
                temparraymatched(counter) = 1
            End If
            counter = counter + 1
        End While




        'SHOW THOSE ALLOWED BY THE FILTERS 

        Dim work As String = ""

        ' fp1 holds the position found in the inquiry item and fp2 the position found in the
        ' pattern. Every filter reuses both, so each filter sets them before it tests them.
        Dim fp1, fp2 As Short
        Dim use As String
        counter = 1
        ' temparrayinquiry holds exactly as many entries as the first loop processed, so
        ' word(counter) and temparrayinquiry(counter) refer to the same item here.
        While temparrayinquiry(counter) <> ""
            ' Only items the direct search missed are checked. Items passed by a filter are not
            ' flagged in temparraymatched, so they appear again in the not-matched section. An
            ' item that meets several enabled filters is listed once per filter. For example,
            ' "abdominal pain after meals" against a pattern containing both abdom and meal is
            ' listed by both the abdomen filter and the abdomen-with-meals filter.
            If temparraymatched(counter) = 0 Then
                ' The pattern is lowercased once per item, so the lowercase keyword stems below
                ' match it whatever case it is stored in.
                use = LCase(gxlatedpattern(pnumber))
                ' Unlike the other filters, this branch lists word(counter), the trimmed item in
                ' its original case, instead of the lowercased copy.
                If gfabdomen = True Then
                    fp1 = InStr(temparrayinquiry(counter), "abdom")
                    fp2 = InStr(use, "abdom")
                    ' Both sides must contain the stem. "abdominal cramps" gives fp1 = 1, so
                    ' against a pattern containing "Abdominal" it is listed, and against a pattern
                    ' without it fp2 = 0 and nothing is added.
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & word(counter) & " (allowed by filter)"
                    End If
                End If

                ' This filter needs two stems on each side: abdom, plus meal, with eating accepted
                ' when meal is absent.
                If gfabdomenmeals = True Then
                    fp1 = InStr(temparrayinquiry(counter), "abdom")
                    fp2 = InStr(temparrayinquiry(counter), "meal")
                    If fp2 = 0 Then
                        fp2 = InStr(temparrayinquiry(counter), "eating")
                    End If

                    ' The pattern is searched only after the item has shown both stems. fp1 and
                    ' fp2 are then overwritten with the pattern's positions for the second test.
                    If fp1 > 0 And fp2 > 0 Then
                        fp1 = InStr(use, "abdom")
                        fp2 = InStr(use, "meal")
                        If fp2 = 0 Then
                            fp2 = InStr(use, "eating")
                        End If
                        If fp1 > 0 And fp2 > 0 Then
                            work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                        End If
                    End If
                End If

                ' The single-topic filters below share one shape. fp1 keeps the first synonym
                ' found in the item, fp2 the first found in the pattern, and the item is listed
                ' only when both are non-zero. The two sides need not use the same synonym, so an
                ' item mentioning nipple passes against a pattern mentioning breast.
                If gfbreast = True Then
                    fp1 = InStr(temparrayinquiry(counter), "breast")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "nipple")
                    End If
                    fp2 = InStr(use, "breast")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "nipple")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' Single stems like breath, cough or urin match every word that starts with them,
                ' such as breathless or urinary.
                If gfbreathing = True Then
                    fp1 = InStr(temparrayinquiry(counter), "breath")
                    fp2 = InStr(use, "breath")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfchest = True Then
                    fp1 = InStr(temparrayinquiry(counter), "chest")
                    fp2 = InStr(use, "chest")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfcough = True Then
                    fp1 = InStr(temparrayinquiry(counter), "cough")
                    fp2 = InStr(use, "cough")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfdiarrhea = True Then
                    fp1 = InStr(temparrayinquiry(counter), "diarrh")
                    fp2 = InStr(use, "diarrh")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' The stems include the colon, so the text must contain ecg: or ekg: with the
                ' colon. The bare abbreviation does not satisfy this filter.
                If gfecg = True Then
                    fp1 = InStr(temparrayinquiry(counter), "ecg:")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "ekg:")
                    End If
                    fp2 = InStr(use, "ecg:")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "ekg:")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gffever = True Then
                    fp1 = InStr(temparrayinquiry(counter), "fever")
                    fp2 = InStr(use, "fever")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' The item must contain the whole word headache, while the pattern only needs the
                ' shorter stem heada.
                If gfheadache = True Then
                    fp1 = InStr(temparrayinquiry(counter), "headache")
                    fp2 = InStr(use, "heada")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' On the item side, this filter looks for seven joint stems in order, stopping at
                ' the first one found.
                If gfjoint = True Then
                    fp1 = InStr(temparrayinquiry(counter), "joint")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "knee")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "knuckle")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "hip")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "ankle")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "shoulder")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "wrist")
                    End If

                    ' The pattern side accepts the same stems plus neck, which the item side does
                    ' not check. An item mentioning only the neck therefore gives fp1 = 0 and is
                    ' not listed.
                    fp2 = InStr(use, "joint")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "knee")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "knuckle")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "hip")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "ankle")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "neck")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "shoulder")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "wrist")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' The four muscle filters accept both word orders, such as muscle spasm or spasm
                ' muscl. Each stem includes the space, so the two words must be adjacent in that
                ' order.
                If gfmusclespasm = True Then
                    fp1 = InStr(temparrayinquiry(counter), "muscle spasm")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "spasm muscl")
                    End If
                    fp2 = InStr(use, "muscle spasm")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "spasm muscl")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfmusclestiffness = True Then
                    fp1 = InStr(temparrayinquiry(counter), "muscle stiff")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "stiff muscl")
                    End If
                    fp2 = InStr(use, "muscle stiff")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "stiff muscl")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfmusclewasting = True Then
                    fp1 = InStr(temparrayinquiry(counter), "muscle wast")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "wasting muscl")
                    End If
                    fp2 = InStr(use, "muscle wast")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "wasting muscl")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfmuscleweakness = True Then
                    fp1 = InStr(temparrayinquiry(counter), "muscle weak")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "weak muscl")
                    End If
                    fp2 = InStr(use, "muscle weak")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "weak muscl")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' Rash and dermat are accepted as synonyms on both sides, so an item mentioning
                ' dermatitis passes against a pattern that only says rash.
                If gfrash = True Then
                    fp1 = InStr(temparrayinquiry(counter), "rash")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "dermat")
                    End If
                    fp2 = InStr(use, "rash")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "dermat")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' Both sides use the same three stems, searched in a different order. The order
                ' only changes which position is stored, not whether it is non-zero.
                If gfswell = True Then
                    fp1 = InStr(temparrayinquiry(counter), "swoll")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "edema")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "swell")
                    End If
                    fp2 = InStr(use, "swell")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "swoll")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "edema")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' The tingling filter groups seven nerve-related stems. Any one of them on each
                ' side is enough, so numbness in the item pairs with paralysis in the pattern.
                If gftingling = True Then
                    fp1 = InStr(temparrayinquiry(counter), "nerv")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "neuro")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "tingling")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "numb")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "sensation")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "paraly")
                    End If
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "paresis")
                    End If

                    fp2 = InStr(use, "nerv")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "neuro")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "tingling")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "numb")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "sensation")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "paraly")
                    End If
                    If fp2 = 0 Then
                        fp2 = InStr(use, "paresis")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfurinary = True Then
                    fp1 = InStr(temparrayinquiry(counter), "urin")
                    fp2 = InStr(use, "urin")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfvision = True Then
                    fp1 = InStr(temparrayinquiry(counter), "vision")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "visual")
                    End If
                    fp2 = InStr(use, "vision")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "visual")
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                If gfvomiting = True Then
                    fp1 = InStr(temparrayinquiry(counter), "vomit")
                    fp2 = InStr(use, "vomit")
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If

                ' The nested Ifs form the same first-found chain as the flat form used elsewhere:
                ' vagina, then vulva, then genit.
                If gfvulva = True Then
                    fp1 = InStr(temparrayinquiry(counter), "vagina")
                    If fp1 = 0 Then
                        fp1 = InStr(temparrayinquiry(counter), "vulva")
                        If fp1 = 0 Then
                            fp1 = InStr(temparrayinquiry(counter), "genit")
                        End If
                    End If
                    fp2 = InStr(use, "vagina")
                    If fp2 = 0 Then
                        fp2 = InStr(use, "vulva")
                        If fp2 = 0 Then
                            fp2 = InStr(use, "genit")
                        End If
                    End If
                    If fp1 > 0 And fp2 > 0 Then
                        work = work & nl & "  " & temparrayinquiry(counter) & " (allowed by filter)"
                    End If
                End If
            End If
            counter = counter + 1
        End While

        ' When nothing matched directly, the filter header becomes the start of the report.
        ' Otherwise the header follows the matched list after two blank lines.
        If work <> "" Then
            work = "Allowed by filter setting " & nl & work
            If Text22.Text = "" Then
                Text22.Text = work
            Else
                Text22.Text = Text22.Text & nl & nl & nl & work
            End If
        End If


        'end of display those allowed by filter settings 


        'display those not matched 
        work = ""
        counter = 1
        ' This loop lists every item still unflagged, including those already shown as allowed by
        ' a filter. The LCase call changes nothing, since temparrayinquiry already holds lowercase
        ' text.
        While temparrayinquiry(counter) <> ""
            If temparraymatched(counter) = 0 Then
                If work = "" Then
                    work = "Inquiry items not matched" & nl & nl & "  " & LCase(temparrayinquiry(counter))
                Else
                    work = work & nl & "  " & LCase(temparrayinquiry(counter))
                End If
            End If
            counter = counter + 1
        End While

        If work <> "" Then
            ' When no item matched directly and no filter fired, this section becomes the start of
            ' the report with no leading separator.
            If Text22.Text <> "" Then
                Text22.Text = Text22.Text & nl & nl & nl & work
            Else
                Text22.Text = work
            End If
        End If



        'display those which maybe matched because the terms are part of the patterns 
        work = ""
        counter = 1
        ' This pass runs after the not-matched list is already in Text22, so items it flags as
        ' matched stay listed there as well. Within one iteration, the flags it sets only guard
        ' the hand check at the end.
        While temparrayinquiry(counter) <> ""
            If temparraymatched(counter) = 0 Then
                ' These checks compare the exact lowercased item text, not a substring.
                ' IsThereAnAlternateMatch receives the pattern text in its stored case with
                ' uppercase terms, and an empty second term where only one term is given.
                If temparrayinquiry(counter) = "radiating pain" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "RADIATING", "PAIN") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "radiating pain"
                    Else
                        work = work & nl & "   " & "radiating pain"
                    End If
                End If

                ' Two differently worded items, this one and "abdominal discomfort/indigestion",
                ' are both accepted through the same ABDOMINAL PAIN term.
                If temparrayinquiry(counter) = "abdominal pain or tenderness" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "ABDOMINAL PAIN", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "abdominal pain or tenderness"
                    Else
                        work = work & nl & "   " & "abdominal pain or tenderness"
                    End If
                End If
                ' This is the only exact-text check here that passes two non-empty terms besides
                ' radiating pain: ABDOMINAL with UPPER.
                If temparrayinquiry(counter) = "abdominal pain in upper quadrant" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "ABDOMINAL", "UPPER") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "abdominal pain in upper quadrant"
                    Else
                        work = work & nl & "   " & "abdominal pain in upper quadrant"
                    End If
                End If

                If temparrayinquiry(counter) = "abdominal discomfort/indigestion" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "ABDOMINAL PAIN", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "abdominal discomfort/indigestion"
                    Else
                        work = work & nl & "   " & "abdominal discomfort/indigestion"
                    End If
                End If

                If temparrayinquiry(counter) = "headache/s" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "HEADACHE", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "headache/s"
                    Else
                        work = work & nl & "   " & "headache/s"
                    End If
                End If

                If temparrayinquiry(counter) = "ear drum inflamed" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "EAR DISCHARGE", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "ear drum inflamed"
                    Else
                        work = work & nl & "   " & "ear drum inflamed"
                    End If
                End If

                ' Both spellings of the item are accepted, but the line added always uses the
                ' first spelling.
                If (temparrayinquiry(counter) = "eye discolouration or eye redness" Or temparrayinquiry(counter) = "eye discoloration or eye redness") And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SORE (PAINFUL) EYE", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "eye discolouration or eye redness"
                    Else
                        work = work & nl & "   " & "eye discolouration or eye redness"
                    End If
                End If

                ' The long phrase must match the item word for word after lowercasing. Any
                ' variation in wording skips this check.
                If temparrayinquiry(counter) = "loss of sleep or unusual sleep pattern or disturbed sleep pattern" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "DEPRESSION", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "loss of sleep or unusual sleep pattern or disturbed sleep pattern"
                    Else
                        work = work & nl & "   " & "loss of sleep or unusual sleep pattern or disturbed sleep pattern"
                    End If
                End If

                ' The ankle and elbow items are both accepted through the same SWOLLEN JOINT/S
                ' term. The reverse case is handled by the swollen joint/s check below.
                If temparrayinquiry(counter) = "swollen ankle/s" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SWOLLEN JOINT/S", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "swollen ankle/s"
                    Else
                        work = work & nl & "   " & "swollen ankle/s"
                    End If
                End If
                If temparrayinquiry(counter) = "swollen elbow/s" And IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SWOLLEN JOINT/S", "") = True Then
                    temparraymatched(counter) = 1
                    If work = "" Then
                        work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "swollen elbow/s"
                    Else
                        work = work & nl & "   " & "swollen elbow/s"
                    End If
                End If

                If temparrayinquiry(counter) = "swollen joint/s" Then
                    ' Four term pairs are tried in order, stopping at the first that returns True.
                    ' If SWOLLEN with ANKLE fails but INFLAM with WRIST succeeds, the last two
                    ' calls are skipped.
                    Dim consider As Boolean = IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SWOLLEN", "ANKLE")
                    If consider = False Then
                        consider = IsThereAnAlternateMatch(gxlatedpattern(pnumber), "INFLAM", "WRIST")
                    End If
                    If consider = False Then
                        consider = IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SWOLLEN", "WRIST")
                    End If
                    If consider = False Then
                        consider = IsThereAnAlternateMatch(gxlatedpattern(pnumber), "SWOLLEN", "ELBOW")
                    End If
                    If consider = True Then
                        temparraymatched(counter) = 1
                        If work = "" Then
                            work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & "swollen joint/s"
                        Else
                            work = work & nl & "   " & "swollen joint/s"
                        End If
                    End If
                End If

                ' Unlike the exact-text checks above, any item containing hand as a substring
                ' qualifies. The line added is the item's own lowercased text.
                fp1 = InStr(temparrayinquiry(counter), "hand")
                If fp1 > 0 Then
                    ' Items already flagged by an earlier check in this iteration are skipped, so
                    ' the same item is not listed twice in this section.
                    If temparraymatched(counter) = 0 Then
                        Dim consider As Boolean = IsThereAnAlternateMatch(gxlatedpattern(pnumber), "HAND DISORDER", "")
                        If consider = True Then
                            temparraymatched(counter) = 1
                            If work = "" Then
                                work = "Inquiry items not matched directly but considered as matched" & nl & nl & "   " & temparrayinquiry(counter)
                            Else
                                work = work & nl & "   " & temparrayinquiry(counter)
                            End If
                        End If
                    End If
                End If

            End If
            counter = counter + 1
        End While

        ' work is non-empty only if some item was still unflagged when the not-matched section was
        ' written. That section already put text in Text22, so the separator never starts the
        ' report.
        If work <> "" Then
            Text22.Text = Text22.Text & nl & nl & nl & work
        End If
    End Sub

End Class
