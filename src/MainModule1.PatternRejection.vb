' Decides whether a candidate pattern should be dropped for the current patient, and orders and
' summarises the shared result arrays. RejectPattern runs a fixed sequence of checks against
' fields read through GetFieldFromMain and against global patient flags such as age group, sex and
' pregnancy; it may also ask the user a yes/no question. SortShortList and SortListByProbability
' reorder the parallel saveit* arrays in place, so each row stays aligned across all of them.
' GetMeasureForRare turns a pattern's field "22" code into a score and adds to a running maximum.
' GetHistory fills usercauses from the field "28" text of a range of patterns, using module-level
' fields as its working state.
Partial Module MainModule1





    ''' <summary>
    ''' Returns True to reject the pattern at index patptr. reject1 starts True, meaning "still
    ''' kept", and most checks run only while it is True. The result comes from thisrejectis alone:
    ''' any non-empty reason left at the end rejects the pattern, and a check that clears the reason
    ''' to "" keeps it. A later check can therefore undo an earlier rejection.
    ''' </summary>
    Function RejectPattern(ByVal patptr As Short, ByVal inquiryis As String, ByVal illnessis As String) As Boolean

        Dim tempcompare1 As String
        Dim tempcompare2 As String
        Dim pt1 As Integer

        Dim temp As String
        Dim thisrejectis As String
        Dim wasitrejected As Boolean
        Dim reject1 As Boolean
        Dim reject2 As Boolean
        Dim nowdiabetes As Boolean

        wasitrejected = False

        ' The early exit leaves the Boolean result at its default of False, so no pattern is
        ' rejected while this flag is set.
        If gdonotrejectentry = True Then

            Exit Function


        End If

        tempcompare2 = illnessis

        ' All name tests below run against this upper-cased copy of illnessis, so the literal
        ' names they compare with must be upper case.
        tempcompare2 = UCase(tempcompare2)


        If inquiryis = "" Then
            inquiryis = gsavedinquiry
        End If


        reject1 = True

        If gincludetoxicity = False Then
            temp = GetFieldFromMain(elements(patptr), "37")
            If temp <> "" Then
                reject1 = False
                thisrejectis = "drug reaction not needed"
            End If
            temp = GetFieldFromMain(elements(patptr), "38")
            If temp <> "" Then
                reject1 = False
                thisrejectis = "environment or poisoning not needed"
            End If
        End If


        ' If field "04" is empty, tempcompare1 stays Nothing; InStr on Nothing returns 0, so the
        ' "PREGNANT" and "SEXUAL OR REPRODUCTIVE" tests simply fail rather than raising an error.
        temp = GetFieldFromMain(elements(patptr), "04")

        If temp <> "" Then
            tempcompare1 = UCase(temp)
        End If

        ' nowdiabetes becomes True when the emphasis text contains "POSTMENOPAUSE" in any case.
        ' When the emphasis text is empty, it keeps its default of False.
        If ganalysis1especially <> "" Then
            pt1 = InStr(UCase(ganalysis1especially), "POSTMENOPAUSE")

            If pt1 > 0 Then
                nowdiabetes = True
            Else
                nowdiabetes = False
            End If

        End If


        ' These tests reject child-bearing-age patterns for anyone outside that group. Each test
        ' can trigger on its own: field "61" set, field "04" containing "PREGNANT", or a name
        ' containing either spelling of postpartum.
        If gpatientoutsidechildbearingage = True Or gpatientiselderly = True Or gpatientisachild = True Or nowdiabetes = True Then
            temp = GetFieldFromMain(elements(patptr), "61")

            If temp <> "" Then
                reject1 = False

                thisrejectis = "applies only to female of child-bearing age"
            End If

            pt1 = InStr(tempcompare1, "PREGNANT")

            If pt1 > 0 Then
                reject1 = False
                thisrejectis = "applies only to female of child-bearing age"

            End If

            pt1 = InStr(tempcompare2, "POSTPARTUM")

            If pt1 = 0 Then
                pt1 = InStr(tempcompare2, "POST PARTUM")
            End If

            If pt1 > 0 Then
                reject1 = False

                thisrejectis = "applies only to female of child-bearing age"
            End If

        End If


        ' The global is cleared on every call, even when no later check in this function sets it
        ' again.
        gindicativesymptompresent = ""

        ' Field "17" is compared exactly with lower-case "f" or "m". Any other value, including an
        ' upper-case letter, keeps the pattern for both sexes.
        If gpatientisaman = True And reject1 = True Then
            temp = GetFieldFromMain(elements(patptr), "17")


            If temp = "f" Then
                reject1 = False

                thisrejectis = "female only pattern"
            End If


        End If

        If gpatientisawoman = True And reject1 = True Then
            temp = GetFieldFromMain(elements(patptr), "17")


            If temp = "m" Then
                reject1 = False

                thisrejectis = "male only pattern"
            End If


        End If

        ' For a patient who is not a child, baby or neonate, a name that merely contains a child
        ' word is rejected. For example, "CHILDHOOD ASTHMA" matches "CHILD".
        If gpatientisachild = False And gpatientisababy = False And gpatientisaneonate = False Then

            If reject1 = True Then


                pt1 = InStr(tempcompare2, "CHILD")
                If pt1 = 0 Then
                    pt1 = InStr(tempcompare2, "BABY")
                End If
                If pt1 = 0 Then
                    pt1 = InStr(tempcompare2, "NEONATE")
                End If

                If pt1 = 0 Then
                    pt1 = InStr(tempcompare2, "YOUNG GIRL")
                End If

                If pt1 = 0 Then
                    pt1 = InStr(tempcompare2, "YOUNG BOY")
                End If

                If pt1 > 0 Then
                    thisrejectis = "child definition"


                    reject1 = False


                End If

            End If

        End If


        If gpatientisachild = False And gpatientisababy = False And gpatientisaneonate = False Then

            If reject1 = True Then

                temp = GetFieldFromMain(elements(patptr), "50")

                If temp <> "" Then

                    thisrejectis = "baby definition"
                    reject1 = False

                End If

                temp = GetFieldFromMain(elements(patptr), "51")
                If temp <> "" Then

                    thisrejectis = "child definition"


                    reject1 = False

                End If

            End If

        End If


        If gpatientisababy = False And gpatientisaneonate = False Then

            If reject1 = True Then

                temp = GetFieldFromMain(elements(patptr), "50")


                If temp <> "" Then

                    thisrejectis = "baby definition"
                    reject1 = False

                End If

                If gpatientisachild = True Then

                    temp = GetFieldFromMain(elements(patptr), "51")
                    If temp <> "" Then

                        thisrejectis = ""
                        reject1 = True

                    End If


                End If

            End If

        End If


        ' For any child age group, patterns whose field "04" mentions sexual or reproductive are
        ' rejected, except three exact names. The three listed adult-only names are rejected even
        ' when field "04" does not match.
        If reject1 = True Then

            If gpatientisachild = True Or gpatientisababy = True Or gpatientisaneonate = True Then


                pt1 = InStr(tempcompare1, "SEXUAL OR REPRODUCTIVE")
                If pt1 > 0 Then

                    thisrejectis = "unlikely to apply to a child"

                    reject1 = False

                    If tempcompare2 = "UNUSUAL VAGINAL BLEEDING IN A YOUNG GIRL" Then

                        thisrejectis = ""
                        reject1 = True

                    End If


                    If tempcompare2 = "SEXUAL ABUSE" Then
                        thisrejectis = ""
                        reject1 = True
                    End If

                    If tempcompare2 = "MISCARRIAGE" Then
                        thisrejectis = ""
                        reject1 = True
                    End If

                End If


                If tempcompare2 = "FEVER" Then

                    thisrejectis = "adult definition"
                    reject1 = False
                End If


                If tempcompare2 = "MENINGITIS" Then

                    thisrejectis = "adult definition"
                    reject1 = False
                End If


                If tempcompare2 = "GASTROINTESTINAL BLEEDING" Then

                    thisrejectis = "adult definition"
                    reject1 = False
                End If


            End If

        End If


        If reject1 = True Then


            If gpatientisachild = False And gpatientisababy = False And gpatientisaneonate = False Then

                If tempcompare2 = "GASTROINTESTINAL BLEEDING IN CHILDREN" Then


                    thisrejectis = "child definition but patient not a child"

                    reject1 = False
                End If

            End If

        End If


        ' A non-empty field "40" rejects the pattern for a patient not marked pregnant.
        If reject1 = True And gpatientispregnant = False Then
            temp1 = GetFieldFromMain(elements(patptr), "40")

            If temp1 <> "" Then

                thisrejectis = "pregnancy pattern"

                reject1 = False

            End If

        End If


        ' For a pregnant patient, any name containing "MENOPAUSE" is dropped, including names
        ' containing "POSTMENOPAUSE".
        If reject1 = True And gpatientispregnant = True Then
            pt1 = InStr(tempcompare2, "MENOPAUSE")
            If pt1 > 0 Then
                thisrejectis = "applies after menopause"
                reject1 = False

            End If

            If tempcompare2 = "INCORRECT CONTRACEPTIVE PILL" Then
                thisrejectis = "not relevant when pregnant"
                reject1 = False
            End If

        End If


        If gdonotrejectentry = False Then


            If reject1 = True Then
                ' These four field "22" codes set gextrrareignoredflag, so callers can see that
                ' the option removed something.
                If gignoreextextrare = True Then
                    temp1 = GetFieldFromMain(elements(patptr), "22")
                    If temp1 = "W" Or temp1 = "9" Or temp1 = "10" Or temp1 = ">150,000" Then
                        gextrrareignoredflag = 1
                        thisrejectis = "option set to ignore extremely rare patterns"
                        reject1 = False
                    End If


                End If
            End If

        End If

        ' This check runs whatever reject1 is, so it can reject a pattern that earlier steps kept.
        ' The substring test is case-sensitive and lower case. The "GAY MALE" match that follows
        ' must equal the whole emphasis text, and it then forces the pattern back in.
        temp1 = GetFieldFromMain(elements(patptr), "18")

        If temp1 <> "" Then
            pt1 = InStr(ganalysis1especially, "reduced immunity")

            If pt1 = 0 And gpatienthasreducedimmunity = False Then

                reject1 = False
                thisrejectis = "reduced immunity pattern"

            End If

            If UCase(ganalysis1especially) = "GAY MALE" Then
                reject1 = True
                thisrejectis = ""
            End If

        End If


        ' A non-empty field "52" is rejected for every patient not flagged as elderly, regardless
        ' of reject1.
        If gpatientiselderly = False Then
            temp = GetFieldFromMain(elements(patptr), "52")

            If temp <> "" Then

                reject1 = False
                thisrejectis = "over 65+ pattern"
            End If

        End If


        ' reject2 is reused here with the opposite sense: False means a pregnancy-related name was
        ' found. Either that or a non-empty field "40" rejects the pattern for a child or elderly
        ' patient.
        If gpatientisachild = True Or gpatientiselderly = True Then

            If reject1 = True Then
                reject2 = True
                temp1 = GetFieldFromMain(elements(patptr), "40")


                If tempcompare2 = "MENOPAUSE" Then
                    reject2 = False
                End If

                If tempcompare2 = "MORNING SICKNESS" Then
                    reject2 = False
                End If

                If tempcompare2 = "PHANTOM PREGNANCY" Then
                    reject2 = False
                End If

                If tempcompare2 = "PREGNANCY AND CONSTIPATION" Then
                    reject2 = False
                End If

                If tempcompare2 = "MISCARRIAGE" Then
                    reject2 = False

                End If

                pt1 = InStr(tempcompare2, "PREGNAN")
                If pt1 > 0 Then
                    reject2 = False

                End If


                If temp1 <> "" Or reject2 = False Then

                    thisrejectis = "pattern does not apply to child or female outside child bearing age"

                    reject1 = False


                End If

            End If

        End If


        If reject1 = True Then

            ' The question is asked only if some inquiry term appears in the translated pattern
            ' text. The comparison ignores case, and any single match is enough.
            If gallowquestions = True Then

                reject2 = False

                Dim inquiryptr As Integer

                inquiryptr = 1
                ' Scanning starts at index 1 and stops at the first empty entry, so
                ' temparrayinquiry must end with an empty slot.
                Do While temparrayinquiry(inquiryptr) <> ""

                    pt1 = InStr(LCase(gxlatedpattern(patptr)), LCase(temparrayinquiry(inquiryptr)))

                    If pt1 > 0 Then
                        reject2 = True

                    End If

                    inquiryptr = inquiryptr + 1
                Loop

                If reject2 = True Then

                    Dim pos1 As Integer
                    Dim pos3 As Integer
                    Dim clarifytext As String

                    pos3 = 0
                    ' Chr(8)+"BR" is preferred over Chr(8)+"BS". pos3 records which marker was
                    ' found and so picks the wording of the question.
                    pt1 = InStr(illdesc(patptr), Chr(8) + "BR")
                    pos1 = InStr(illdesc(patptr), Chr(8) + "BS")
                    If pt1 > 0 Or pos1 > 0 Then


                        pt1 = InStr(illdesc(patptr), Chr(8) + "BR")

                        If pt1 = 0 Then

                            pt1 = InStr(illdesc(patptr), Chr(8) + "BS")
                            pos3 = 1

                        End If

                        If pt1 > 0 Then


                            ' The marker is three characters, so pt1 + 3 is the first character
                            ' after it. Example: "x" & Chr(8) & "BRaspirin. more" gives
                            ' clarifytext "aspirin", and the question becomes "(NAME) Is patient
                            ' using aspirin?". With no "." after the marker, no question is asked.
                            clarifytext = Mid(illdesc(patptr), pt1 + 3, 3200)

                            pt1 = InStr(clarifytext, ".")
                            If pt1 > 0 Then
                                clarifytext = Mid(clarifytext, 1, pt1 - 1)
                                clarifytext = TranslateDescription(clarifytext)

                                gnameconversation = "Request Clarification"


                                globalsavetemp2 = "Yes"
                                globalsavetemp3 = "No"

                                If pos3 = 0 Then
                                    globalsavetemp1 = "(" & tempcompare2 & ") Is patient using " & clarifytext & "?"
                                End If


                                If pos3 = 1 Then
                                    globalsavetemp1 = "(" & tempcompare2 & ") Does patient have or has had " & clarifytext & "?"
                                End If

                                globalsavetemp4 = ""


                                glisamsgquestion = globalsavetemp1
                                glisamsgaskyesorno = True
                                ' DecideIfShowMessage leaves the reply in glisamsgreplyis. Only an
                                ' exact "NO" rejects the pattern; any other reply keeps it.
                                temp = DecideIfShowMessage(globalsavetemp1)

                                globalsavetemp23 = glisamsgreplyis


                                If globalsavetemp23 = "NO" Then

                                    thisrejectis = "response to question was negative hence required condition does not apply"

                                    reject1 = False


                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If


        ' This runs whatever reject1 is. Among field "22" values, only ">150,000" is rejected
        ' here.
        If gignoreextextrare = True Then
            temp = GetFieldFromMain(elements(patptr), "22")
            If temp <> "" Then
                If temp = ">150,000" Then

                    thisrejectis = "option set to ignore extremely extremely rare conditions"

                    reject1 = False
                End If

            End If

        End If


        ' For elderly patients, field "53" sets a reason without clearing reject1. Because the
        ' result depends on the reason, this still rejects unless a later step clears the reason.
        If gpatientiselderly = True Then
            temp = GetFieldFromMain(elements(patptr), "53")

            If temp <> "" Then
                thisrejectis = "adolescent only pattern"
            End If


            If tempcompare2 = "INCORRECT CONTRACEPTIVE PILL" Then


                thisrejectis = "pattern does not apply to child or female outside child bearing age"

                reject1 = False
            End If

            If tempcompare2 = "POSTPARTUM HEMORRHAGE" Then

                thisrejectis = "pattern does not apply to child or female outside child bearing age"

                reject1 = False
            End If

            If tempcompare2 = "POSTPARTUM HAEMORRHAGE" Then

                thisrejectis = "pattern does not apply to child or female outside child bearing age"

                reject1 = False
            End If

            If tempcompare2 = "MITTELSCHMERZ" Then

                thisrejectis = "pattern does not apply to child or female outside child bearing age"

                reject1 = False
            End If
        End If


        ' When no sudden onset was indicated, any name containing "SUDDEN ONSET" is dropped,
        ' regardless of earlier steps.
        If gsuddenonset = False Then
            pt1 = InStr(tempcompare2, "SUDDEN ONSET")


            If pt1 > 0 Then
                thisrejectis = "pattern unlikely to be relevant because no sudden onset is indicated"

                reject1 = False
            End If

        End If


        ' The trace arrays are filled only when the traced name, upper-cased, equals the illness
        ' name exactly.
        If thisrejectis <> "" Then

            If UCase(gtraceillnessname) = tempcompare2 Then

                gtracearray(1) = tempcompare2 & " Rejected, reason is "
                gtracearray(2) = thisrejectis


            End If

            wasitrejected = True


        End If

        Return wasitrejected

    End Function

    ''' <summary>
    ''' Sorts rows 1 to lastused - 1 by saveitprob, highest first, using a simple exchange sort of
    ''' O(n²) comparisons. All seven parallel arrays are swapped together so that each row stays
    ''' intact.
    ''' </summary>
    Public Sub SortShortList()

        Dim lastused As Short
        Dim do2 As Integer
        Dim do1 As Integer
        Dim swap1 As Short
        Dim swap2 As Short
        Dim swap3 As Short
        Dim swap8 As Short
        Dim swap7 As Single
        Dim swap5 As String
        Dim swap6 As String

        lastused = gsavea1ptr

        ' The row count is capped at 2000; rows beyond that are left unsorted.
        If lastused > 2000 Then lastused = 2000

        For do1 = 1 To lastused - 1
            For do2 = do1 + 1 To lastused - 1
                ' Only a strictly greater value swaps, so rows with equal values are not exchanged
                ' by this comparison.
                If saveitprob(do2) > saveitprob(do1) Then


                    swap1 = saveitpat(do1)
                    swap2 = saveitprob(do1)
                    swap3 = saveitmatches(do1)
                    swap8 = saveitreqpat(do1)
                    swap7 = saveitsingle(do1)
                    swap5 = saveitkeysymp(do1)
                    swap6 = savematchedsymptoms(do1)


                    saveitpat(do1) = saveitpat(do2)
                    saveitprob(do1) = saveitprob(do2)
                    saveitmatches(do1) = saveitmatches(do2)
                    saveitreqpat(do1) = saveitreqpat(do2)
                    saveitsingle(do1) = saveitsingle(do2)
                    saveitkeysymp(do1) = saveitkeysymp(do2)
                    savematchedsymptoms(do1) = savematchedsymptoms(do2)


                    saveitpat(do2) = swap1
                    saveitprob(do2) = swap2
                    saveitmatches(do2) = swap3
                    saveitreqpat(do2) = swap8
                    saveitsingle(do2) = swap7
                    saveitkeysymp(do2) = swap5
                    savematchedsymptoms(do2) = swap6

                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Trims the outer whitespace first, then deletes every carriage return and every line feed.
    ''' Example: " a" &amp; vbCrLf &amp; "b " becomes "ab". Whitespace exposed by the removal is not
    ''' trimmed again.
    ''' </summary>
    Public Function RemoveCRLF(ByVal temp1 As String) As String

        Dim pt1 As Integer

        temp1 = Trim(temp1)


        pt1 = InStr(1, temp1, vbCr)
        Do While pt1 > 0
            ' The length of 100000 keeps the whole tail for any string shorter than that.
            temp1 = Mid(temp1, 1, pt1 - 1) & Mid(temp1, pt1 + 1, 100000)
            pt1 = InStr(1, temp1, vbCr)
        Loop

        pt1 = InStr(1, temp1, vbLf)
        Do While pt1 > 0
            temp1 = Mid(temp1, 1, pt1 - 1) & Mid(temp1, pt1 + 1, 100000)
            pt1 = InStr(1, temp1, vbLf)
        Loop
        RemoveCRLF = temp1

    End Function

    ''' <summary>
    ''' Maps the field "22" code of pattern ptr to a score. Letters run from "R" = 25 down to "W" =
    ''' 0, and numeric codes run from "3" = 25 down to "10" = 0. An empty or unlisted code keeps the
    ''' default of 35.
    ''' </summary>
    Public Function GetMeasureForRare(ByVal ptr As Short) As Short
        Dim tempforrare As String
        Dim meas1 As Short

        meas1 = 35


        tempforrare = GetFieldFromMain(elements(ptr), "22")

        If tempforrare = "R" Then
            meas1 = 25
        End If

        If tempforrare = "V" Then
            meas1 = 18
        End If

        If tempforrare = "E" Then
            meas1 = 5
        End If

        If tempforrare = "X" Then
            meas1 = 1
        End If

        If tempforrare = "W" Then
            meas1 = 0
        End If

        If tempforrare = "3" Then

            meas1 = 25
        End If


        If tempforrare = "15" Then

            meas1 = 20
        End If


        If tempforrare = "4" Then

            meas1 = 20
        End If


        If tempforrare = "5" Then

            meas1 = 16
        End If


        If tempforrare = "14" Then

            meas1 = 15
        End If

        If tempforrare = "16" Then

            meas1 = 12
        End If

        If tempforrare = "6" Then

            meas1 = 10
        End If


        If tempforrare = "7" Then

            meas1 = 8
        End If


        If tempforrare = "13" Then

            meas1 = 6
        End If

        If tempforrare = "12" Then

            meas1 = 4
        End If


        If tempforrare = "8" Then

            meas1 = 3
        End If

        If tempforrare = "11" Then

            meas1 = 2
        End If


        If tempforrare = "9" Then

            meas1 = 1
        End If


        If tempforrare = "10" Then

            meas1 = 0
        End If

        ' Every call adds 35, the top score, whatever code was found. After scoring three patterns
        ' the total has grown by 105, so callers can compare the scores they summed against the
        ' best achievable total.
        gbestpossiblemeasure = gbestpossiblemeasure + 35

        Return meas1

    End Function

    ''' <summary>
    ''' Same exchange sort as SortShortList over rows 1 to lastused - 1, but keyed on saveitsingle
    ''' and with no 2000-row cap.
    ''' </summary>
    Public Sub SortListByProbability()

        Dim lastused As Short
        Dim do2 As Integer
        Dim do1 As Integer
        Dim swap1 As Short
        Dim swap2 As Short
        Dim swap3 As Short
        Dim swap7 As Single
        Dim swap5 As String
        Dim swap6 As String
        Dim swap8 As Short


        lastused = gsavea1ptr


        For do1 = 1 To lastused - 1
            For do2 = do1 + 1 To lastused - 1
                If saveitsingle(do2) > saveitsingle(do1) Then


                    swap1 = saveitpat(do1)
                    swap2 = saveitprob(do1)
                    swap3 = saveitmatches(do1)
                    swap8 = saveitreqpat(do1)
                    swap7 = saveitsingle(do1)
                    swap5 = saveitkeysymp(do1)
                    swap6 = savematchedsymptoms(do1)


                    saveitpat(do1) = saveitpat(do2)
                    saveitprob(do1) = saveitprob(do2)
                    saveitmatches(do1) = saveitmatches(do2)
                    saveitreqpat(do1) = saveitreqpat(do2)
                    saveitsingle(do1) = saveitsingle(do2)
                    saveitkeysymp(do1) = saveitkeysymp(do2)
                    savematchedsymptoms(do1) = savematchedsymptoms(do2)


                    saveitpat(do2) = swap1
                    saveitprob(do2) = swap2
                    saveitmatches(do2) = swap3
                    saveitreqpat(do2) = swap8
                    saveitsingle(do2) = swap7
                    saveitkeysymp(do2) = swap5
                    savematchedsymptoms(do2) = swap6

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' These module-level fields are the working state of GetHistory. They keep their values
    ''' between calls, so each call resets the ones it depends on. RejectPattern's local temp hides
    ''' the module-level temp.
    ''' </summary>
    Dim reset1 As Integer

    Dim gauge1 As Boolean

    Dim guiluopposite As Boolean


    Dim count2 As Integer

    Dim count1 As Integer

    Dim pos1 As Integer

    Private ptr As Integer

    Private ptr2 As Short

    Private temp As String

    Private temp2 As String
    ''' <summary>
    ''' Collects distinct causes from field "28" into usercauses. optionis 0 walks every pattern
    ''' from index 1, option 1 walks the indices listed in saveitpat, and option 2 does the same but
    ''' stops after 14 of them.
    ''' </summary>
    Public Sub GetHistory(ByVal optionis As Integer)


        ' Clearing the array leaves every slot as Nothing, which VB compares as equal to "", so
        ' the duplicate scans below stop at the first unused slot.
        Array.Clear(usercauses, 0, usercauses.Length)

        pos1 = 1
        count1 = 1
        reset1 = 0

        If optionis = 0 Then ptr = 1
        If optionis = 1 Then ptr = saveitpat(1)

        If optionis = 2 Then
            ptr = saveitpat(1)

            reset1 = -1

        End If


        gauge1 = True

        ' ptr must stay between 1 and 11999. A zero read from saveitpat ends the walk through this
        ' test as well as through gauge1.
        Do While gauge1 = True And ptr > 0 And ptr < 12000

            temp = GetFieldFromMain(elements(ptr), "28")

            If temp <> "" Then

                ' Only the text before the first "." is used, and tabs then split it into separate
                ' causes.
                count2 = InStr(temp, ".")

                If count2 > 0 Then


                    temp = Mid(temp, 1, count2 - 1)
                End If

                temp = Trim(temp)

                count2 = InStr(temp, vbTab)

                Do While count2 > 0

                    ' The remaining text is translated before each split, so the tab position is
                    ' recalculated on the translated string.
                    temp = TranslateDescription(temp)

                    count2 = InStr(temp, vbTab)

                    temp2 = Mid(temp, 1, count2 - 1)

                    temp2 = Trim(temp2)

                    temp = Mid(temp, count2 + 1, 32000)

                    temp = Trim(temp)

                    guiluopposite = False
                    ptr2 = 1
                    ' A piece is appended only if no earlier slot holds the exact same string.
                    ' Example: "Smoking" & vbTab & "Alcohol" adds "Smoking" here and "Alcohol"
                    ' after the loop.
                    Do While usercauses(ptr2) <> ""
                        If usercauses(ptr2) = temp2 Then
                            guiluopposite = True
                        End If
                        ptr2 = ptr2 + 1
                    Loop

                    If guiluopposite = False Then
                        usercauses(pos1) = temp2
                        pos1 = pos1 + 1
                    End If

                    count2 = InStr(temp, vbTab)
                Loop

                ' The text after the last tab, or the whole text if there was no tab, is added
                ' with the same duplicate check.
                If temp <> "" Then

                    guiluopposite = False
                    ptr2 = 1
                    Do While usercauses(ptr2) <> ""
                        If usercauses(ptr2) = temp Then
                            guiluopposite = True
                        End If
                        ptr2 = ptr2 + 1
                    Loop

                    If guiluopposite = False Then
                        usercauses(pos1) = temp
                        pos1 = pos1 + 1
                    End If

                End If

            End If

            ' For option 0, the walk ends when the next illness name is empty, and that empty
            ' entry is never read.
            If optionis = 0 Then ptr = ptr + 1
            If optionis = 0 Then
                If illness(ptr) = "" Then gauge1 = False
            End If

            If optionis = 1 Or optionis = 2 Then
                count1 = count1 + 1

                ptr = saveitpat(count1)

                If saveitpat(count1) = 0 Then gauge1 = False
            End If


            ' count1 starts at 1 and grows after each pattern, so it reaches 15 right after
            ' saveitpat(14) has been processed. Option 2 therefore covers at most 14 patterns.
            If reset1 = -1 Then
                If count1 = 15 Then
                    gauge1 = False
                End If

            End If

        Loop

    End Sub


End Module
