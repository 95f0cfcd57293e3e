' Builds lookup strings from module-level arrays that must already be loaded and must each end
' with an empty entry. Each category builder scans illness records whose translated field "04"
' contains its category name. For each match it merges the words of the record's translated
' pattern into one comma-led, duplicate-free string in gIRCuniversymptoms at that category's fixed
' slot. Those strings are never cleared here, so repeated calls only add words that are still
' missing. BuildSymptomGroups fills sympgroup1 with grandparent codes and fills the parallel
' sympgroup2 with the translated parent codes found under each one. A small helper maps
' one-character field names onto databank field codes.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Partial Module MainModule1

    ''' <summary>
    ''' Fills category slot 7. The same slot pattern is used by every IRC builder in this file, each
    ''' with its own index and name.
    ''' </summary>
    Public Sub BuildIRCSexualReproductive()
        '  Sexual or reproductive
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' The slot number picks which gIRCunivername/gIRCuniversymptoms pair is written, and the
        ' name stored next is also the exact text searched for in each description.
        i = 7
        gIRCunivername(i) = "Sexual or reproductive"
        n = 1
        ' Records are read from index 1 until the first empty illness entry. elements(n) and
        ' gxlatedpattern(n) are read at the same n, so the three arrays must stay aligned.
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                ' Both sides are lowercased and the whole phrase must occur. "Sexual or
                ' reproductive disorder" matches, but "reproductive health" alone does not.
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    ' After the pattern is passed to ParseUsingComma, the words are read from
                    ' word() starting at index 1 and stopping at the first empty entry.
                    While (word(n2) <> "")
                        ' Each word is matched between commas, so only an exact repeat is
                        ' skipped; "ache" is still added when "headache" is present. The same
                        ' test keeps a rerun from adding the same words again.
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            ' Every append starts with a comma, so the list has the form
                            ' ",fever,cough". The search above relies on that leading comma to
                            ' find the first word as well.
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        ' The cap keeps only characters 1 to 30000. Once the string is full, each
                        ' new word is appended and then cut away again, together with any tail of
                        ' a word that crossed the limit.
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    Public Sub BuildIRCSpineBack()
        '  Spine or back
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 30. A description must contain "spine or back" as written, so "back pain" alone is
        ' not gathered.
        i = 30
        gIRCunivername(i) = "Spine or back"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    Public Sub BuildIRCThyroid()
        '  Thyroid or parathyroid
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 10. The full phrase "thyroid or parathyroid" is required, so a description
        ' mentioning only "parathyroid" does not match.
        i = 10
        gIRCunivername(i) = "Thyroid or parathyroid"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    Public Sub BuildIRCTropical()
        '  Tropical disease
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 32, matched on the phrase "tropical disease".
        i = 32
        gIRCunivername(i) = "Tropical disease"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    Public Sub BuildIRCUrinary()
        '  Urinary
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 6. The stored name includes "or bladder", so a description reading just "urinary"
        ' does not match despite the label above.
        i = 6
        gIRCunivername(i) = "Urinary or bladder"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    Public Sub BuildIRCNeurological()
        '  Neurological
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 11. A single-word name, so any description containing "neurological" anywhere, even
        ' inside a longer phrase, is gathered.
        i = 11
        gIRCunivername(i) = "Neurological"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While
    End Sub


    Public Sub BuildIRCVision()
        '  Eye or vision
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 29, matched on the phrase "eye or vision".
        i = 29
        gIRCunivername(i) = "Eye or vision"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While
    End Sub


    ''' <summary>
    ''' Runs three passes over symptomsarray. Pass one registers every distinct grandparent code
    ''' once in sympgroup1. Pass two appends each symptom's translated parent code to the sympgroup2
    ''' entry at the matching index. Pass three pads group entries that never received a code.
    ''' </summary>
    Public Sub BuildSymptomGroups()
        ' Array.Clear sets the entries to Nothing, which VB string comparison treats as equal to
        ' "". That is why the empty-slot tests below stop at cleared slots.
        Array.Clear(sympgroup1, 0, sympgroup1.Length)
        Array.Clear(sympgroup2, 0, sympgroup2.Length)
        Dim n4 As Integer
        Dim n4As As Integer
        Dim y As Integer
        Dim z As Integer
        Dim firstthree As Boolean
        Dim x As String
        Dim x2 As String
        Dim sx As String

        Dim ii As Integer

        ii = 1
        While (symptomsarray(ii) <> "")

            x = GetFieldFromDatabank(symptomsarray(ii), "06") 'grandparent index code
            If (x <> "") Then
                x2 = ""
                ' Field "06" may hold several codes. For "A12, B07, C03", x becomes "A12" and x2
                ' becomes " B07, C03", which the next cut reduces to " B07", trimmed to "B07". A
                ' third code is never used.
                n4 = InStr(x, ",")
                If n4 > 0 Then
                    x2 = Mid(x, n4 + 1, 3200)
                    x = Mid(x, 1, n4 - 1)
                End If
                'strip off last characters
                n4 = InStr(x2, ",")
                If n4 > 0 Then
                    x2 = Mid(x2, 1, n4 - 1)
                End If
                x = Trim(x)
                x2 = Trim(x2)
                firstthree = False
                n4As = 1
                ' The scan runs to the first empty slot even after a match, so n4As ends on the
                ' free slot. It never goes past 999, which caps the list.
                While (sympgroup1(n4As) <> "" And n4As < 999)
                    If (sympgroup1(n4As) = x) Then
                        firstthree = True
                    End If
                    n4As = n4As + 1
                End While
                ' A new code is written only when no earlier slot holds it, so each grandparent
                ' appears once, in order of first appearance.
                If (firstthree = False) Then
                    sympgroup1(n4As) = x
                End If
                ' The second grandparent code gets the same duplicate check and its own slot.
                If (x2 <> "") Then
                    firstthree = False
                    n4As = 1
                    While (sympgroup1(n4As) <> "" And n4As < 999)
                        If (sympgroup1(n4As) = x2) Then
                            firstthree = True
                        End If
                        n4As = n4As + 1
                    End While
                    If (firstthree = False) Then
                        sympgroup1(n4As) = x2
                    End If
                End If
            End If
            ii = ii + 1
        End While

        ' This pass repeats the split from pass one, so every x and x2 here already has a slot.
        ' The index found in sympgroup1 is then reused as the index into sympgroup2.
        ii = 1
        While (symptomsarray(ii) <> "")

            x = GetFieldFromDatabank(symptomsarray(ii), "06") 'grandparent index code
            If (x <> "") Then
                x2 = ""
                n4 = InStr(x, ",")
                If n4 > 0 Then
                    x2 = Mid(x, n4 + 1, 3200)
                    x = Mid(x, 1, n4 - 1)
                End If
                'strip off last characters
                n4 = InStr(x2, ",")
                If n4 > 0 Then
                    x2 = Mid(x2, 1, n4 - 1)
                End If
                x = Trim(x)
                x2 = Trim(x2)
                n4As = 1
                While (sympgroup1(n4As) <> x And n4As < 999)
                    n4As = n4As + 1
                End While
                ' The parent code is used only when field "03" holds a single code. A symptom with
                ' comma-separated parents adds nothing to any group.
                sx = GetFieldFromDatabank(symptomsarray(ii), "03") 'parent code
                n4 = InStr(sx, ",")
                If n4 = 0 Then
                    sx = XlateSympCode(sx)
                    sx = Trim(sx)
                    'look for a comma in string2
                    n4 = InStr(sympgroup2(n4As), "," & sx & ",")
                    If n4 = 0 Then
                        n4 = InStr(sympgroup2(n4As) & ",", "," & sx & ",")
                    End If
                    ' On an empty group, Right gives "", so the first code is stored as ",sx".
                    ' Every group this pass touches therefore starts with a comma.
                    If n4 = 0 Then
                        If Right(sympgroup2(n4As), 1) <> "," Then
                            sympgroup2(n4As) = sympgroup2(n4As) & "," & sx
                        Else
                            sympgroup2(n4As) = sympgroup2(n4As) & sx
                        End If
                    End If
                End If
                ' The same comma test as above guarantees that sx here is the translated parent
                ' code just computed. That code is also listed under the symptom's second
                ' grandparent.
                If (x2 <> "" AndAlso InStr(GetFieldFromDatabank(symptomsarray(ii), "03"), ",") = 0) Then
                    n4As = 1
                    While (sympgroup1(n4As) <> x2 And n4As < 999)
                        n4As = n4As + 1
                    End While
                    sx = Trim(sx)
                    'look for a comma in string2
                    n4 = InStr(sympgroup2(n4As), "," & sx & ",")
                    If n4 = 0 Then
                        n4 = InStr(sympgroup2(n4As) & ",", "," & sx & ",")
                    End If
                    If n4 = 0 Then
                        If Right(sympgroup2(n4As), 1) <> "," Then
                            sympgroup2(n4As) = sympgroup2(n4As) & "," & sx
                        Else
                            sympgroup2(n4As) = sympgroup2(n4As) & sx
                        End If
                    End If
                End If
            End If
            ii = ii + 1
        End While


        ' Only entries not starting with a comma get one appended. Entries built above already
        ' start with one, so in practice this turns groups that received no parent code into ",".
        ii = 1
        While (sympgroup1(ii) <> "" And ii < 999)
            If Left(sympgroup2(ii), 1) <> "," Then
                sympgroup2(ii) = sympgroup2(ii) & ","
            End If
            ii = ii + 1
        End While

    End Sub
    Public Sub BuilIRCHivAids()
        '  HIV/AIDS
        Dim n As Integer
        Dim n2 As Integer
        Dim x As String

        Dim i As Int16
        ' Slot 31. The slash is part of the search text, so only descriptions containing
        ' "hiv/aids" literally are gathered.
        i = 31
        gIRCunivername(i) = "HIV/AIDS"
        n = 1
        While (illness(n) <> "")
            x = GetFieldFromMain(elements(n), "04")
            If (x <> "") Then
                x = TranslateDescription(x)
                x = LCase(x)
                If (InStr(x, LCase(gIRCunivername(i))) > 0) Then
                    'extract significant words from mainresults
                    Dim ret4 As String = ParseUsingComma(LCase(gxlatedpattern(n)))
                    n2 = 1
                    While (word(n2) <> "")
                        If (InStr(gIRCuniversymptoms(i) & ",", "," & word(n2) & ",") = 0) Then
                            gIRCuniversymptoms(i) = gIRCuniversymptoms(i) & "," & word(n2)
                        End If
                        If (Len(gIRCuniversymptoms(i)) > 30000) Then
                            gIRCuniversymptoms(i) = Mid(gIRCuniversymptoms(i), 1, 30000)
                        End If

                        n2 = n2 + 1
                    End While
                End If
            End If

            n = n + 1
        End While

    End Sub

    ''' <summary>
    ''' Maps a one-character field name to a databank field code and returns that field of string1.
    ''' For example, "N" reads field "06", and any unlisted name returns "".
    ''' </summary>
    Public Function GetFieldFromSymptoms(ByVal string1 As String, ByVal fname As String) As String
        Dim answer As String
        Dim newstring As String
        Dim tempelement As String
        answer = ""
        newstring = string1

        '01 element code
        '03 parent symptom
        '04 universe
        '05 group
        '06 grandparent symptom
        '15 reverse group

        If fname = "1" Then
            ' The conditions exclude each other, so at most one databank lookup runs per call.
            answer = GetFieldFromDatabank(newstring, "15")
        End If
        If fname = "2" Then
            answer = GetFieldFromDatabank(newstring, "03")
        End If
        If fname = "3" Then
            answer = GetFieldFromDatabank(newstring, "04")
        End If
        If fname = "4" Then
            answer = GetFieldFromDatabank(newstring, "05")
        End If


        If fname = "Q" Then
            answer = GetFieldFromDatabank(newstring, "08")
        End If
        If fname = "M" Then
            answer = GetFieldFromDatabank(newstring, "07")
        End If
        If fname = "N" Then
            answer = GetFieldFromDatabank(newstring, "06")
        End If

        Return answer


    End Function

End Module
