' Filters diagnostic patterns against the current patient and inquiry, pulls out a pattern's key
' symptoms, and moves the module's global arrays to and from files. The pattern checks read
' numbered fields out of elements(...) through GetFieldFromMain and split comma lists into the
' shared word array through ParseUsingComma. They report back through return values and globals
' such as grejectreason and the gkeysymptom variables. The file routines walk 1-based global
' arrays up to the first empty entry, and several of them skip entries equal to "0".
' ReadCompilation fills the compiled symptom arrays from one coded file and sets gcompileread only
' when the whole read succeeds.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Module MainModule1
    ''' <summary>
    ''' Splits the comma list in gstrongindicators(patternpointer) into up to five trimmed parts in
    ''' gkeysymptom1..5, stores a readable form of each in the matching uncoded variable, and
    ''' returns the first part. All ten globals are reset first, so a shorter list leaves the unused
    ''' parts empty instead of holding values from an earlier pattern.
    ''' </summary>
    Public Function GetKeySymptom(ByVal patternpointer As Short) As String 'this picks up the first key element in the pattern and assumes it is THE key symptoms

        gkeysymptom1 = ""
        gkeysymptom2 = ""
        gkeysymptom3 = ""
        gkeysymptom4 = ""
        gkeysymptom5 = ""
        gkeysymptom1uncoded = ""
        gkeysymptom2uncoded = ""
        gkeysymptom3uncoded = ""
        gkeysymptom4uncoded = ""
        gkeysymptom5uncoded = ""
        gkeysymptom1 = gstrongindicators(patternpointer)
        Dim commapos As Short
        Dim txt1 As String
        ' Each nested step cuts at the next comma. For "abc, def,ghi", part 1 becomes "abc", part
        ' 2 " def" and part 3 "ghi". Only four cuts are made, so the fifth part keeps any further
        ' commas: "a,b,c,d,e,f" leaves "e,f" in gkeysymptom5. Mid with length 3200 keeps at most
        ' 3200 characters of the remainder.
        commapos = InStr(gkeysymptom1, ",")
        If commapos > 0 Then
            gkeysymptom2 = Mid(gkeysymptom1, commapos + 1, 3200)
            gkeysymptom1 = Mid(gkeysymptom1, 1, (commapos - 1))
            commapos = InStr(gkeysymptom2, ",")
            If commapos > 0 Then
                gkeysymptom3 = Mid(gkeysymptom2, commapos + 1, 3200)
                gkeysymptom2 = Mid(gkeysymptom2, 1, (commapos - 1))
                commapos = InStr(gkeysymptom3, ",")
                If commapos > 0 Then
                    gkeysymptom4 = Mid(gkeysymptom3, commapos + 1, 3200)
                    gkeysymptom3 = Mid(gkeysymptom3, 1, (commapos - 1))
                    commapos = InStr(gkeysymptom4, ",")
                    If commapos > 0 Then
                        gkeysymptom5 = Mid(gkeysymptom4, commapos + 1, 3200)
                        gkeysymptom4 = Mid(gkeysymptom4, 1, (commapos - 1))
                    End If
                End If
            End If
        End If

        ' Trimming happens after all the cuts, so spaces after the commas in the list never reach
        ' the stored parts.
        gkeysymptom1 = Trim(gkeysymptom1)
        gkeysymptom2 = Trim(gkeysymptom2)
        gkeysymptom3 = Trim(gkeysymptom3)
        gkeysymptom4 = Trim(gkeysymptom4)
        gkeysymptom5 = Trim(gkeysymptom5)
        If gkeysymptom1 <> "" Then
            ' Each non-empty part goes through TranslateDescription. A result exactly three
            ' characters long is passed on to XlateSympCode, and whatever comes back is trimmed
            ' into the uncoded variable. Empty parts leave their uncoded variable empty.
            txt1 = TranslateDescription(gkeysymptom1)
            If Len(txt1) = 3 Then
                txt1 = XlateSympCode(txt1)
            End If
            gkeysymptom1uncoded = Trim(txt1)
        End If
        If gkeysymptom2 <> "" Then
            txt1 = TranslateDescription(gkeysymptom2)
            If Len(txt1) = 3 Then
                txt1 = XlateSympCode(txt1)
            End If
            gkeysymptom2uncoded = Trim(txt1)
        End If
        If gkeysymptom3 <> "" Then
            txt1 = TranslateDescription(gkeysymptom3)
            If Len(txt1) = 3 Then
                txt1 = XlateSympCode(txt1)
            End If
            gkeysymptom3uncoded = Trim(txt1)
        End If
        If gkeysymptom4 <> "" Then
            txt1 = TranslateDescription(gkeysymptom4)
            If Len(txt1) = 3 Then
                txt1 = XlateSympCode(txt1)
            End If
            gkeysymptom4uncoded = Trim(txt1)
        End If
        If gkeysymptom5 <> "" Then
            txt1 = TranslateDescription(gkeysymptom5)
            If Len(txt1) = 3 Then
                txt1 = XlateSympCode(txt1)
            End If
            gkeysymptom5uncoded = Trim(txt1)
        End If
        ' The return value is the trimmed first part, not its translated form.
        GetKeySymptom = gkeysymptom1

    End Function

    ''' <summary>
    ''' Rewrites the PatientData file under gdrivetouse\gusenetdirectory from gpatientdata, one
    ''' EncodeText-encoded line per entry. OpenMode.Output replaces any existing file.
    ''' </summary>
    Sub SavePatientData()

' Any run-time error jumps to the exit label, which closes file 34 and leaves gpatrecsupdated at
' its old value.
On Error GoTo ErrorHandlerExit

        Dim fline As String
        Dim pointer As Short
        fline = gdrivetouse & "\" & gusenetdirectory & "\PatientData"
        ' File number 34 is fixed, so this call fails if another open file already uses number 34.
        FileOpen(34, fline, OpenMode.Output)
        pointer = 1
        ' The array is read from index 1 up to the first empty entry. Entries equal to "0" are
        ' skipped without ending the loop, so they never reach the file.
        Do Until gpatientdata(pointer) = ""
            If gpatientdata(pointer) <> "0" Then
                ' temp1 is module-level state that ContinueCheck also writes, so after this
                ' routine it holds the last encoded line.
                temp1 = gpatientdata(pointer)
                temp1 = EncodeText(temp1)
                PrintLine(34, temp1)
            End If
            pointer = pointer + 1
        Loop

        FileClose(34)

        ' Reached only when every line was written, so the counter is cleared only after a full
        ' save.
        gpatrecsupdated = 0

ErrorHandlerExit:
        FileClose(34)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns False when the pattern at elements(patptr) does not fit the current patient or
    ''' inquiry, and True otherwise. The checks run in a fixed order and the first one that fails
    ''' decides the result, in most cases setting grejectreason to a short reason. grejectreason is
    ''' cleared on entry, so a True result leaves it empty.
    ''' </summary>
    Function ContinueCheck(ByVal patptr As Short, ByVal illnessname As String) As Boolean
        ContinueCheck = True
        grejectreason = ""
        Dim ucillnessname, tempcontent, valuetouse, thistext As String
        Dim reasons As String
        Dim countrymatch, gothrucity As Boolean
        Dim pointer As Short
        ucillnessname = UCase(illnessname)
        ' thistext is the pattern's coded record, and each GetFieldFromMain call pulls one
        ' numbered field from it. No check below rejects on an empty field.
        thistext = elements(patptr)
        If gpatientisaman = True Then 'do not look for female only symptoms
            valuetouse = GetFieldFromMain(thistext, "17") 'female conditions only
            If valuetouse = "f" Then
                ContinueCheck = False
                Exit Function
            End If
        End If
        If gpatientisawoman = True Then 'do not look for male only symptoms
            valuetouse = GetFieldFromMain(thistext, "17") 'male conditions only
            If valuetouse = "m" Then
                ContinueCheck = False
                grejectreason = "male only pattern"
                Exit Function
            End If
        End If
        'pregnancy check
        valuetouse = GetFieldFromMain(thistext, "40")
        ' Field 40 equal to "Y" marks a pregnancy pattern, which is rejected unless the patient is
        ' pregnant. From here on each check sits in the Else branch of the one before, so a
        ' rejection stops all further checks, just as Exit Function does above.
        If valuetouse = "Y" And gpatientispregnant = False Then
            grejectreason = "pregnancy pattern"
            ContinueCheck = False
        Else

            'is it a child only pattern?

            valuetouse = GetFieldFromMain(thistext, "50")
            ' Fields 50 ("b") and 51 ("c") both mark child patterns. Either one is rejected when
            ' the patient is neither a child nor a baby.
            If valuetouse = "b" And gpatientisachild = False And gpatientisababy = False Then
                grejectreason = "child only pattern"
                ContinueCheck = False
            Else

                valuetouse = GetFieldFromMain(thistext, "51")
                If valuetouse = "c" And gpatientisachild = False And gpatientisababy = False Then
                    grejectreason = "child only pattern"
                    ContinueCheck = False
                Else

                    'is it a elderly only pattern?

                    valuetouse = GetFieldFromMain(thistext, "53")
                    valuetouse = GetFieldFromMain(thistext, "52")
                    ' Field 52 equal to "e" marks an elderly pattern, which is rejected unless
                    ' gpatientiselderly is set.
                    If valuetouse = "e" And gpatientiselderly = False Then
                        grejectreason = "elderly only pattern"
                        ContinueCheck = False
                    Else
                        'is diabetes diagnosis?
                        If gpatientisdiabetic = False AndAlso InStr(ucillnessname, "DIABETIC") > 0 Then
                            ' Illness names containing DIABETIC are rejected for a patient not
                            ' marked diabetic. The test uses ucillnessname, so the case of the
                            ' name does not matter.
                            ContinueCheck = False
                            grejectreason = "diabetes only condition"
                        Else

                            ' For children, elderly patients and men, illness names tied to
                            ' menopause or pregnancy are rejected by name. Any name containing
                            ' "PREGNAN" is caught by the last test. "PREGNANCY AND CONSTIPATION"
                            ' would pass both that test and the exact test before it, and the
                            ' exact test answers first.
                            If gpatientisachild = True Or gpatientiselderly = True Or gpatientisaman = True Then
                                If ucillnessname = "MENOPAUSE" Then
                                    ContinueCheck = False
                                    grejectreason = "menopausal condition"
                                    Exit Function
                                End If
                                If ucillnessname = "MORNING SICKNESS" Then
                                    ContinueCheck = False
                                    grejectreason = "pregnancy condition"
                                    Exit Function
                                End If
                                If ucillnessname = "PHANTOM PREGNANCY" Then
                                    ContinueCheck = False
                                    grejectreason = "female of child-bearing age condition"
                                    Exit Function
                                End If
                                If ucillnessname = "PREGNANCY AND CONSTIPATION" Then
                                    ContinueCheck = False
                                    grejectreason = "pregnancy condition"
                                    Exit Function
                                End If
                                If InStr(ucillnessname, "PREGNAN") > 0 Then
                                    ContinueCheck = False
                                    grejectreason = "pregnancy condition"
                                    Exit Function
                                End If
                            End If
                            'check reduced immunity

                            valuetouse = GetFieldFromMain(thistext, "18")
                            ' Any non-empty field 18 marks a reduced-immunity pattern, which is
                            ' rejected unless gpatienthasreducedimmunity is set.
                            If valuetouse <> "" And gpatienthasreducedimmunity = False Then
                                grejectreason = "reduced immunity condition"
                                ContinueCheck = False
                            Else

                                'check required inquiry elements
                                temp1 = GetFieldFromMain(thistext, "11")
                                tempcontent = GetFieldFromMain(thistext, "12")
                                ' Fields 11 and 12 list words that must appear in the lower-cased
                                ' original inquiry: field 11 needs any one of its words, and field
                                ' 12 needs all of them. Once either field is non-empty, this block
                                ' always leaves the function. The country and field 04 checks
                                ' below therefore run only for patterns with both fields empty.
                                If temp1 <> "" Or tempcontent <> "" Then
                                    If temp1 <> "" Then
                                        gothrucity = False
                                        ' ParseUsingComma fills the shared word array, which is
                                        ' read from index 1 to its first empty entry. The words
                                        ' are searched as stored against LCase(goriginalinquiry).
                                        reasons = ParseUsingComma(temp1)
                                        pointer = 1
                                        Do Until word(pointer) = ""
                                            If InStr(LCase(goriginalinquiry), word(pointer)) > 0 Then
                                                gothrucity = True
                                            End If
                                            pointer = pointer + 1
                                        Loop
                                        ' With field 12 empty, field 11 decides alone: any match
                                        ' returns True and no match rejects. When field 12 is also
                                        ' set, control passes to the field 12 test, which decides
                                        ' whether or not field 11 matched.
                                        If gothrucity = True And tempcontent = "" Then
                                            Exit Function
                                        Else
                                            If gothrucity = False And tempcontent = "" Then
                                                grejectreason = "one or more required inquiry elements missing"
                                                ContinueCheck = False
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                    Dim foundcom As Short
                                    If tempcontent <> "" Then
                                        foundcom = 0
                                        reasons = ParseUsingComma(tempcontent)
                                        pointer = 1
                                        Do Until word(pointer) = ""
                                            If InStr(LCase(goriginalinquiry), word(pointer)) > 0 Then
                                                foundcom = foundcom + 1
                                            End If
                                            pointer = pointer + 1
                                        Loop
                                        ' foundcom counts the list words found anywhere in the
                                        ' inquiry and must equal numberofwords for the pattern to
                                        ' pass. With words "cough" and "night", the inquiry "dry
                                        ' cough at night" gives foundcom 2 and passes if
                                        ' numberofwords is 2, while "dry cough" gives 1 and is
                                        ' rejected.
                                        If foundcom = numberofwords Then
                                            Exit Function
                                        Else
                                            grejectreason = "one or more required inquiry elements missing"
                                            ContinueCheck = False
                                            Exit Function
                                        End If
                                    End If
                                End If

                                'check whether patient lives in relevant city in relevant country
                                valuetouse = GetFieldFromMain(thistext, "21")
                                ' Field 21 lists the places where the pattern applies. A place
                                ' matches when it occurs as a substring of that list. Each
                                ' comma-separated entry of gcountry is checked first, and
                                ' gcountriesvisited is checked only if none of them matched.
                                If valuetouse <> "" Then
                                    'get the cities for which this pattern is relevant
                                    Dim relevantcities As String
                                    relevantcities = valuetouse
                                    countrymatch = False
                                    valuetouse = ParseUsingComma(gcountry)
                                    pointer = 1
                                    Do Until word(pointer) = ""
                                        If InStr(relevantcities, word(pointer)) > 0 Then
                                            countrymatch = True
                                        End If
                                        pointer = pointer + 1
                                    Loop
                                    If countrymatch = False Then
                                        Dim xx1 As String
                                        pointer = 1
                                        ' gcountriesvisited is read from index 1 to its first
                                        ' empty entry, skipping entries equal to "0".
                                        If gcountriesvisited(1) <> "" Then
                                            Do Until gcountriesvisited(pointer) = ""
                                                xx1 = gcountriesvisited(pointer)
                                                If xx1 <> "0" Then
                                                    If InStr(relevantcities, gcountriesvisited(pointer)) > 0 Then
                                                        countrymatch = True
                                                    End If
                                                End If
                                                pointer = pointer + 1
                                            Loop
                                        End If
                                    End If

                                    If countrymatch = False Then
                                        grejectreason = "country specific"
                                        ContinueCheck = False
                                        Exit Function
                                    End If
                                End If

                                Dim patternuspecie As String
                                patternuspecie = GetFieldFromMain(thistext, "04") 'patternspecial
                                ' The field 04 check applies only to children, babies and
                                ' neonates, and only when the field is non-empty. It rejects
                                ' patterns whose field contains "SEXUAL OR REPRODUCTIVE" in any
                                ' case, as well as the illnesses FEVER, MENINGITIS and
                                ' GASTROINTESTINAL BLEEDING. These rejections leave grejectreason
                                ' empty.
                                If patternuspecie <> "" Then
                                    If gpatientisachild = True Or gpatientisababy = True Or gpatientisaneonate = True Then
                                        If InStr(UCase(patternuspecie), "SEXUAL OR REPRODUCTIVE") > 0 Then
                                            ContinueCheck = False
                                        Else
                                            If ucillnessname = "FEVER" Then
                                                ContinueCheck = False
                                            Else
                                                If ucillnessname = "MENINGITIS" Then
                                                    ContinueCheck = False
                                                Else
                                                    If ucillnessname = "GASTROINTESTINAL BLEEDING" Then
                                                        ContinueCheck = False
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

ErrorHandlerExit:
        Exit Function
    End Function
    ''' <summary>
    ''' Returns True when, after the gender and pregnancy gates pass, the pattern at
    ''' elements(patptr) has a conclusive symptom group whose words all appear in the inquiry. Field
    ''' 17 must be "m" for a male patient and "f" for a female one, and field 40 must be non-empty
    ''' for a pregnant patient. Any failed gate returns False without looking at the symptom fields.
    ''' </summary>
    Function CheckConclusiveSymptoms(ByVal inquiryis As String, ByVal patptr As Short) As Boolean
        CheckConclusiveSymptoms = False
        ' The inquiry is lower-cased once here and each group word is lower-cased before InStr, so
        ' matching ignores case. A word also matches inside a longer word; for example, "ache" is
        ' found in "headache".
        inquiryis = LCase(inquiryis)
        Dim valuetouse As String
        Dim nextcheck As Boolean
        nextcheck = True
        If gpatientisaman = True Then '  'must be male only c.symp.
            valuetouse = GetFieldFromMain(elements(patptr), "17") 'gender specific conditions
            If valuetouse <> "m" Then
                nextcheck = False
            End If
        End If

        If gpatientisawoman = True And nextcheck = True Then '  'must be female only c.symp.
            valuetouse = GetFieldFromMain(elements(patptr), "17") 'female conditions only
            If valuetouse <> "f" Then
                nextcheck = False
            End If
        End If

        If gpatientispregnant = True Then '  'if current patient is pregnant this must be a pregn c.sym 
            valuetouse = GetFieldFromMain(elements(patptr), "40")
            If valuetouse = "" Then
                nextcheck = False
            End If
        End If

        If nextcheck = True Then
            'big one symptoms
            valuetouse = GetFieldFromMain(elements(patptr), "15")

            ' Field 15 is tried first. It is translated through TranslateDescription and split by
            ' ParseUsingComma into the shared word array. nextcheck turns False when any word is
            ' missing, and the loop still runs to the end of the list. If every word is found, the
            ' function returns True at once.
            If valuetouse <> "" Then
                Dim number1 As Short
                Dim symptomgroup1 As String
                symptomgroup1 = TranslateDescription(valuetouse)
                number1 = ParseUsingComma(symptomgroup1)
                'handle multiples

                Dim ppp1 As Short
                ppp1 = 1
                Do Until word(ppp1) = ""

                    Dim ctt As Short = InStr(inquiryis, LCase(word(ppp1)))

                    If ctt = 0 Then
                        nextcheck = False
                    End If
                    ppp1 = ppp1 + 1
                Loop
                If nextcheck = True Then
                    CheckConclusiveSymptoms = True
                    Exit Function
                End If
            End If
            ' Field 58 is a second group checked the same way. nextcheck is set back to True
            ' first, so a miss in field 15 does not fail this group. With words "chest pain" and
            ' "sweating", the inquiry "Chest pain and sweating" matches both and gives True.
            valuetouse = GetFieldFromMain(elements(patptr), "58")
            If valuetouse <> "" Then
                Dim number2 As Short
                Dim symptomgroup2 As String
                symptomgroup2 = TranslateDescription(valuetouse)
                number2 = ParseUsingComma(symptomgroup2)
                nextcheck = True
                'handle multiples

                Dim ppp1 As Short
                ppp1 = 1
                Do Until word(ppp1) = ""

                    Dim ctt As Short = InStr(inquiryis, LCase(word(ppp1)))

                    If ctt = 0 Then
                        nextcheck = False
                    End If
                    ppp1 = ppp1 + 1
                Loop
                If nextcheck = True Then
                    CheckConclusiveSymptoms = True

                End If
            End If
        End If

ErrorHandlerExit:
        Exit Function
    End Function
    ''' <summary>
    ''' Scans the command-line arguments for one starting with "/input=" in any case and shows the
    ''' text after the switch in a message box. If several are given the last one wins, and if none
    ''' is given a "No input name" message is shown. Remove keeps the value's own case, so
    ''' "/INPUT=Abc" shows "Input name: Abc".
    ''' </summary>
    Private Sub ParseCommandLineArgs()
        Dim inputSwitch = "/input="
        Dim inputValue = String.Empty
        For Each arg As String In My.Application.CommandLineArgs
            If arg.ToLower.StartsWith(inputSwitch) Then
                inputValue = arg.Remove(0, inputSwitch.Length)
            End If
        Next
        If inputValue = "" Then
            MsgBox("No input name")
        Else
            MsgBox("Input name: " & inputValue)
        End If

    End Sub

    ''' <summary>
    ''' Loads the Compile file, one record per line: the first character is a record code and the
    ''' rest, up to 32000 characters, is the payload. Each code appends to its own 1-based global
    ''' array with its own counter, a few codes set a single global string, and other codes are
    ''' ignored. gcompileread is cleared first and set True only after the read and merge finish,
    ''' because any error jumps to the exit label.
    ''' </summary>
    Sub ReadCompilation()

        gcompileread = False
        On Error GoTo ErrorHandlerExit
        Dim inpcode As String

        Dim fline As String
        fline = gdrivetouse & gusenetdirectory & "\Compile"
        FileOpen(91, fline, OpenMode.Input)

        Dim howmanysymps As Integer

        ' Every counter starts at 1, so each array is filled from index 1. After the loop, each
        ' counter points at the first slot this read did not write.
        howmanysymps = 1
        Dim howmanysympgroup1 As Integer = 1
        Dim howmanysympgroup2 As Integer = 1
        Dim howmanynewsymps As Integer = 1
        Dim howmanysympgroupnaa As Integer = 1
        Dim howmanysympgroupnab As Integer = 1
        Dim howmanybrainsymps As Integer = 1
        Dim howmanybrainsymps2 As Integer = 1
        Dim howmanybrainsymps3 As Integer = 1
        Dim howmanysympsociarea As Integer = 1
        Dim howmanysympplacearea As Integer = 1
        Dim howmanysympnayscoa As Integer = 1
        Dim howmanysympnayscobs As Integer = 1
        Dim howmanysympnayscocateg As Integer = 1
        Dim howmanysympnayscoquestio As Integer = 1
        Dim howmanysympnayscoA4 As Integer = 1
        Dim howmanysymnayscositapp As Integer = 1
        Dim howmanyIRCunivers As Integer = 1
        Dim lre As Integer
        Dim aLength As Integer
        Dim alltogether, inpsymptom As String

        While Not EOF(91)
            alltogether = LineInput(91)
            inpcode = Mid(alltogether, 1, 1)
            inpsymptom = Mid(alltogether, 2, 32000)
            ' Each line is tested against every code, but it can match at most one of them.
            If inpcode = "1" Then
                CombinedSymptoms(howmanysymps) = inpsymptom
                howmanysymps = howmanysymps + 1
            End If
            If inpcode = "2" Then
                sympgroup1(howmanysympgroup1) = inpsymptom
                howmanysympgroup1 = howmanysympgroup1 + 1
            End If
            If inpcode = "3" Then
                newsymptoms(howmanynewsymps) = inpsymptom
                howmanynewsymps = howmanynewsymps + 1
            End If
            If inpcode = "4" Then
                CombinedSymptomsAssDiseases(howmanysympgroupnaa) = inpsymptom
                howmanysympgroupnaa = howmanysympgroupnaa + 1
            End If
            If inpcode = "5" Then
                sympgroup2(howmanysympgroup2) = inpsymptom
                howmanysympgroup2 = howmanysympgroup2 + 1
            End If
            If inpcode = "6" Then
                CombinedSymptomsProperName(howmanysympgroupnab) = inpsymptom
                howmanysympgroupnab = howmanysympgroupnab + 1
            End If
            If inpcode = "7" Then
                gbrainsymptom(howmanybrainsymps) = inpsymptom
                howmanybrainsymps = howmanybrainsymps + 1
            End If
            If inpcode = "8" Then
                gbrainsymptom2(howmanybrainsymps2) = inpsymptom
                howmanybrainsymps2 = howmanybrainsymps2 + 1
            End If
            If inpcode = "9" Then
                Dim xxstr As String
                inpsymptom = Trim(inpsymptom)
                ' Option Strict Off lets the Double from Val go into a String, keeping only the
                ' leading number. " 12abc" trims to "12abc", Val gives 12, and "12" is stored;
                ' text with no leading number stores "0".
                xxstr = Val(inpsymptom)
                gbrainsymptom3(howmanybrainsymps3) = xxstr
                howmanybrainsymps3 = howmanybrainsymps3 + 1
            End If

            If inpcode = "A" Then
                glocalsymptoms(howmanysympsociarea) = Trim(inpsymptom)
                howmanysympsociarea = howmanysympsociarea + 1
            End If
            If inpcode = "B" Then 'braintopsymptomsnames
                gbraintopsymptomsnames(howmanysympplacearea) = Trim(inpsymptom)
                howmanysympplacearea = howmanysympplacearea + 1
            End If
            If inpcode = "C" Then
                gbrainarea(howmanysympnayscoa) = Trim(inpsymptom)
                howmanysympnayscoa = howmanysympnayscoa + 1
            End If
            If inpcode = "D" Then
                gbrainareasymptoms(howmanysympnayscobs) = Trim(inpsymptom)
                howmanysympnayscobs = howmanysympnayscobs + 1
            End If
            If inpcode = "F" Then
                ' F and K payloads are stored after TranslateDescription, unlike most codes, which
                ' store the raw or trimmed text.
                condcategory(howmanysympnayscocateg) = TranslateDescription(inpsymptom)
                howmanysympnayscocateg = howmanysympnayscocateg + 1
            End If
            If inpcode = "K" Then
                CombinedSymptomsQuestion(howmanysympnayscoquestio) = TranslateDescription(inpsymptom)
                howmanysympnayscoquestio = howmanysympnayscoquestio + 1
            End If
            If inpcode = "R" Then
                A4History(howmanysympnayscoA4) = inpsymptom
                howmanysympnayscoA4 = howmanysympnayscoA4 + 1
            End If
            If inpcode = "U" Then
                ' Val keeps only the leading number of the payload, so "7 times" stores 7 and a
                ' payload with no number stores 0.
                CombinedSymptomsTimesAppears(howmanysymnayscositapp) = Val(inpsymptom)
                howmanysymnayscositapp = howmanysymnayscositapp + 1
            End If
            If inpcode = "V" Then
                ' Codes V, W, X, Y, Z, Q, S, T and H each hold one string rather than an array, so
                ' when a code appears on several lines the last one read is kept.
                gpatterntumour = inpsymptom
            End If
            If inpcode = "W" Then
                gpatternmigraine = inpsymptom
            End If
            If inpcode = "X" Then
                gpatternaneurysm = inpsymptom
            End If
            If inpcode = "Y" Then
                gpatterninfection = inpsymptom
            End If
            If inpcode = "Z" Then
                gpatterndisease = inpsymptom
            End If
            If inpcode = "Q" Then
                gpatternimmune = inpsymptom
            End If
            If inpcode = "S" Then
                gpatternbleeding = inpsymptom
            End If
            If inpcode = "T" Then
                gpatternTIA = inpsymptom
            End If

            If inpcode = "H" Then
                gpatternpsychiatric = inpsymptom
            End If


            If inpcode = "I" Then 'IRCuniversities
                aLength = InStr(inpsymptom, ";;")
                If aLength > 0 Then
                    gIRCunivername(howmanyIRCunivers) = Mid(inpsymptom, 1, (aLength - 1))
                    gIRCuniversymptoms(howmanyIRCunivers) = Mid(inpsymptom, aLength + 2, 32000)
                    howmanyIRCunivers = howmanyIRCunivers + 1
                End If
            End If

        End While

        FileClose(91)

        ' Each newsymptoms entry other than "0" that is not already an exact entry of
        ' CombinedSymptoms is appended from howmanysymps, the first slot after the code 1 records.
        ' The duplicate scan runs to the first empty slot, so it also covers entries appended
        ' earlier in this loop, and a new symptom listed twice is added only once.
        If newsymptoms(1) <> "" Then
            lre = howmanysymps
            Dim mnn As Integer
            Dim yyy As Boolean
            mnn = 1
            Do Until newsymptoms(mnn) = ""
                If newsymptoms(mnn) <> "0" Then
                    Dim nnn0 As Integer
                    nnn0 = 1
                    yyy = False
                    Do Until CombinedSymptoms(nnn0) = ""

                        If CombinedSymptoms(nnn0) = newsymptoms(mnn) Then
                            yyy = True
                        End If
                        nnn0 = nnn0 + 1
                    Loop
                    If yyy = False Then
                        CombinedSymptoms(lre) = newsymptoms(mnn)
                        lre = lre + 1
                    End If
                End If

                mnn = mnn + 1
            Loop
        End If

        ' Reached only when reading and merging finished without an error.
        gcompileread = True

ErrorHandlerExit:
        FileClose(91)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns True when any comma-separated word of symptomgroupis, upper-cased, occurs as a
    ''' substring of gxlatedpattern(patternptr). For example, the group "rash,itch" matches a
    ''' pattern text containing "ITCHING". The loop does not stop at the first match, and an empty
    ''' word list returns False.
    ''' </summary>
    Function ConsiderThisAMatch(ByVal elementis As String, ByVal symptomgroupis As String, ByVal patternptr As Int32) As Boolean
        'returns true or false
        'checks for a word or words in a pattern
        ConsiderThisAMatch = False
        Dim ptr As String
        Dim n1 As Integer
        ptr = ParseUsingComma(symptomgroupis)
        n1 = 1
        Do Until word(n1) = ""
            If InStr(gxlatedpattern(patternptr), UCase(word(n1))) > 0 Then ConsiderThisAMatch = True
            n1 = n1 + 1
        Loop
    End Function
    ''' <summary>
    ''' Writes gbigone to the Conversations file the same way SavePatientData writes patient data:
    ''' from index 1 to the first empty entry, skipping "0" entries, with each line passed through
    ''' EncodeText and the old file replaced. Errors jump to the exit label, which closes file 79.
    ''' </summary>
    Sub SaveConversations() 'write out to file in case of crash and so memory is freed up for other stuff
        On Error GoTo ErrorHandlerExit
        Dim fline As String
        fline = gdrivetouse & "\" & gusenetdirectory & "\Conversations"
        FileOpen(79, fline, OpenMode.Output)
        Dim outline As String
        Dim pointer As Integer = 1
        Do Until gbigone(pointer) = ""

            If gbigone(pointer) <> "0" Then
                outline = gbigone(pointer)
                outline = EncodeText(outline)
                PrintLine(79, outline)
            End If
            pointer = pointer + 1
        Loop
        FileClose(79)

ErrorHandlerExit:
        FileClose(79)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes gunicodearray from index 1 up to its first empty entry, one entry per line, replacing
    ''' any existing file; a StreamWriter built from a path writes UTF-8. Unlike the encoded save
    ''' routines, this one writes "0" entries as they are. The Finally block closes the writer even
    ''' when a write throws, though the exception still reaches the caller.
    ''' </summary>
    Sub SaveFileAsUnicode(ByVal filename As String)

        Dim fname4 As String = filename
        Dim sw As StreamWriter = New StreamWriter(fname4)
        Try
            Dim pointer1 As Integer = 1
            Do Until gunicodearray(pointer1) = ""
                sw.WriteLine(gunicodearray(pointer1))
                pointer1 = pointer1 + 1
            Loop
        Finally
            sw.Close()
        End Try

    End Sub
    Sub OpenUnicodeFile(ByVal filename As String)

        Dim fname3 As String = filename
        Dim sr As StreamReader

        Dim linv As String
        ' Clearing the whole array first means entries past the end of this file read as Nothing,
        ' which equals "" under VB string comparison, so loops that stop at the first empty entry
        ' stop at the file's end. A blank line in the file is stored as "" and also ends such
        ' loops.
        Array.Clear(gunicodearray, 0, gunicodearray.Length)
        ' A StreamReader built from a path detects a byte-order mark and otherwise reads UTF-8.
        ' Lines are stored from index 1, and index 0 stays cleared.
        sr = New StreamReader(fname3)
        Try
            linv = sr.ReadLine
            Dim linno As Integer = 1
            ' A file with more lines than the array has slots raises an error, which is not caught
            ' here, but the file is still closed.
            Do While (Not linv Is Nothing)
                gunicodearray(linno) = linv
                linv = sr.ReadLine
                linno = linno + 1
            Loop
        Finally
            sr.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Encoding.Unicode is UTF-16 little-endian, two bytes per character, and GetBytes adds no
    ''' byte-order mark, so "Ab" becomes the bytes 41 00 62 00.
    ''' </summary>
    Function UnicodeStringToBytes(ByVal str As String) As Byte()
        Return System.Text.Encoding.Unicode.GetBytes(str)
    End Function
    ''' <summary>
    ''' Inverse of UnicodeStringToBytes: the bytes are read as UTF-16 little-endian, so
    ''' UnicodeBytesToString(UnicodeStringToBytes(s)) returns s for any well-formed string s.
    ''' </summary>
    Function UnicodeBytesToString(ByVal bytes As Byte()) As String
        Return System.Text.Encoding.Unicode.GetString(bytes)
    End Function

End Module
