' Builds a random code tagged with the machine name, and a text report that links inquiry words to
' disease categories stored in symptom records. GetUniqueCode writes its result into the shared
' ggoriginalcode instead of returning it. GetInquiryItemsDiseaseAssociation runs ParseUsingComma
' on the inquiry and then reads word. It looks each word up in symptomsarray and returns a report.
' It also leaves a tally per category, sorted by count, in gsympassassociation and gsympasscount
' for other code to read. IsThereAnAlternateMatch is a separate substring test with an optional
' second term.
Partial Module MainModule1
    ''' <summary>
    ''' Holds the code from the latest GetUniqueCode call; each call replaces it.
    ''' </summary>
    Public ggoriginalcode As String
    ''' <summary>
    ''' Assigned vbCrLf only inside GetInquiryItemsDiseaseAssociation, so it has no line-break value
    ''' until that function has run.
    ''' </summary>
    Public nl As String
    Private r As String

    Public Sub GetUniqueCode()

        Dim passystring As String
        Dim passes2 As String
        Dim passes3 As String
        Dim passes4 As String
        Dim passes5 As String

        Dim ggdt1 As Integer
        Dim ggdt2 As Integer
        Dim ggdt3 As Integer
        Dim ggdt4 As Integer
        Dim ggdt5 As Integer

        ' Seeds Rnd from the system timer so each run gives a different sequence of digits.
        Randomize()

        ' Rnd returns a value in [0,1), so 6 * Rnd() + 1 lies in [1,7) and Int gives a digit from
        ' 1 to 6.
        ggdt1 = Int((6 * Rnd()) + 1)
        ggdt2 = Int((6 * Rnd()) + 1)
        ggdt3 = Int((6 * Rnd()) + 1)
        ggdt4 = Int((6 * Rnd()) + 1)
        ggdt5 = Int((6 * Rnd()) + 1)

        If ggdt4 = 0 And ggdt5 = 0 Then
            ggdt4 = 4
        End If

        If ggdt5 = 0 Then
            ggdt5 = 1
        End If

        ' Str puts a leading space before a non-negative number, and the Trim calls below remove
        ' it so each part is one digit.
        passystring = Str(ggdt1)
        passes2 = Str(ggdt2)
        passes3 = Str(ggdt3)
        passes4 = Str(ggdt4)
        passes5 = Str(ggdt5)

        passystring = Trim(passystring)
        passes2 = Trim(passes2)
        passes3 = Trim(passes3)
        passes4 = Trim(passes4)
        passes5 = Trim(passes5)

        Dim prefixis As String
        Dim allpasses As String
        Dim therestofit As String

        prefixis = "ES#"
        allpasses = passystring & passes2 & passes3 & passes4

        ' The fixed prefix followed by all five digits, for example "ES#31625".
        therestofit = prefixis & passystring & passes2 & passes3 & passes4 & passes5

        '----------------------------------

        Dim unique1 As String
        Dim devename As String

        ' Takes the first two characters of the machine name. For example, computer "WORKSTATION"
        ' with digits 3,1,6,2,5 gives ggoriginalcode "WO2ES#31625".
        devename = Mid(My.Computer.Name, 1, 2)
        unique1 = "2"

        ggoriginalcode = devename & unique1 & therestofit

    End Sub

    Public Sub ChineseTableLoad()

    End Sub

    Public Function ChineseTranslationPlease(passedstring As String, optionis As String) As String


    End Function

    ''' <summary>
    ''' Returns False when the first term is empty. Otherwise the first term must occur in
    ''' stringtolookin, and a non-empty second term must occur there too, in either order.
    ''' </summary>
    Public Function IsThereAnAlternateMatch(stringtolookin As String, alternatesearch1 As String, alternatesearch2 As String) As Boolean

        Dim item1 As Short
        Dim item2 As Short

        IsThereAnAlternateMatch = False

        If alternatesearch1 = "" Then
            Exit Function
        End If

        item1 = 0
        item2 = 0

        item1 = InStr(stringtolookin, alternatesearch1)

        If item1 > 0 And alternatesearch2 <> "" Then
            item2 = InStr(stringtolookin, alternatesearch2)
            If item1 > 0 And item2 > 0 Then
                IsThereAnAlternateMatch = True
            End If
        ElseIf item1 > 0 Then
            IsThereAnAlternateMatch = True
        End If

    End Function

    Public Function GetInquiryItemsDiseaseAssociation(inquiryis As String) As String

        Dim qs As Short
        Dim qs2 As Short
        Dim qs3 As Short
        Dim qs9 As Short
        Dim qs4 As Short
        Dim qs6 As Short
        Dim qs7 As Short
        Dim quer1 As String
        Dim quer2 As String
        Dim quer3 As String
        Dim quer4 As String

        Dim foundone As Boolean
        Dim matcher As Boolean
        Dim noswap As Boolean

        Dim holdarray(10) As String

        ' Clears both summary arrays so tallies from an earlier inquiry don't carry over. The
        ' scans below stop at the first empty entry, so clearing also marks the lists as empty.
        Array.Clear(gsympassassociation, 0, gsympassassociation.Length)
        Array.Clear(gsympasscount, 0, gsympasscount.Length)
        nl = vbCrLf

        quer1 = ""
        ' Next free slot in the summary arrays; index 0 is never used.
        qs7 = 1
        ParseUsingComma(inquiryis)
        qs3 = 1
        ' Reads word from index 1 up to its first empty entry.
        Do Until word(qs3) = ""
            ' go through each word in the inquiryis
            foundone = False
            qs = 1
            ' Stops at the first symptom whose name matches and whose category field is non-empty.
            ' A name match with an empty category field leaves foundone False, so later records
            ' are still checked.
            Do Until symptomsarray(qs) = "" Or foundone = True
                ' go through each symptom
                quer2 = ""
                quer3 = ""
                ' A field starts with Chr(1) and a two-digit tag. Its value runs from 3 characters
                ' after the marker up to the next Chr(1), or to the end of the record if none
                ' follows.
                qs2 = InStr(symptomsarray(qs), Chr(1) & "03")
                If qs2 > 0 Then
                    quer2 = Mid(symptomsarray(qs), qs2 + 3, 32000)
                End If
                qs2 = InStr(quer2, Chr(1))
                If qs2 > 0 Then
                    quer2 = Mid(quer2, 1, qs2 - 1)
                End If
                quer2 = Trim(quer2)
                ' Whole-value comparison with the trimmed field; a word contained inside a longer
                ' name does not match.
                If quer2 = word(qs3) Then
                    ' we found the one
                    qs2 = InStr(symptomsarray(qs), Chr(1) & "07")
                    If qs2 > 0 Then
                        quer3 = Mid(symptomsarray(qs), qs2 + 3, 32000)
                    End If
                    qs2 = InStr(quer3, Chr(1))
                    If qs2 > 0 Then
                        quer3 = Mid(quer3, 1, qs2 - 1)
                    End If
                    quer3 = Trim(quer3)
                    If quer3 <> "" And quer2 <> "" Then

                        If quer1 = "" Then
                            ' The heading is added only with the first matching line, so an
                            ' inquiry with no matches returns an empty string.
                            quer1 = "Inquiry items and their associations with a disease category (in brackets)" & nl & nl
                        End If

                        quer1 = quer1 & nl & quer2 & "(" & quer3 & ")"

                        Array.Clear(holdarray, 0, holdarray.Length)

                        qs4 = 1
                        holdarray(1) = quer3
                        ' Splits the category field on commas into at most four slots; anything
                        ' past the third comma stays in slot 4. For example, "A, B, C" gives "A",
                        ' "B", "C" and leaves slot 4 empty, which ends the loop below.
                        qs2 = InStr(holdarray(1), ",")
                        If qs2 > 0 Then
                            holdarray(2) = Mid(holdarray(1), qs2 + 1, 32000)
                            holdarray(2) = Trim(holdarray(2))
                            holdarray(1) = Mid(holdarray(1), 1, qs2 - 1)
                            holdarray(1) = Trim(holdarray(1))
                            qs2 = InStr(holdarray(2), ",")
                            If qs2 > 0 Then
                                holdarray(3) = Mid(holdarray(2), qs2 + 1, 32000)
                                holdarray(3) = Trim(holdarray(3))
                                holdarray(2) = Mid(holdarray(2), 1, qs2 - 1)
                                holdarray(2) = Trim(holdarray(2))
                                qs2 = InStr(holdarray(3), ",")
                                If qs2 > 0 Then
                                    holdarray(4) = Mid(holdarray(3), qs2 + 1, 32000)
                                    holdarray(4) = Trim(holdarray(4))
                                    holdarray(3) = Mid(holdarray(3), 1, qs2 - 1)
                                    holdarray(3) = Trim(holdarray(3))
                                End If
                            End If
                        End If

                        ' summarize the disease categories
                        foundone = True
                        qs4 = 1
                        Do Until holdarray(qs4) = ""
                            matcher = False
                            qs6 = 1
                            ' Looks for this category among those already stored and raises its
                            ' count. The scan stops at the first empty slot or at slot 19.
                            Do Until gsympassassociation(qs6) = "" Or qs6 >= 19
                                If gsympassassociation(qs6) = holdarray(qs4) Then
                                    gsympasscount(qs6) = gsympasscount(qs6) + 1
                                    matcher = True
                                End If
                                qs6 = qs6 + 1
                            Loop
                            If matcher = False Then
                                gsympassassociation(qs7) = holdarray(qs4)
                                gsympasscount(qs7) = 1
                                qs7 = qs7 + 1
                                ' Held at 19, so once slot 19 is filled each further new category
                                ' overwrites it.
                                If qs7 > 19 Then
                                    qs7 = 19
                                End If
                            End If
                            qs4 = qs4 + 1
                        Loop

                    End If
                End If
                qs = qs + 1
            Loop
            qs3 = qs3 + 1
        Loop

        ' sort summary of disease
        qs = 1
        ' Sorts by count, largest first. When a later entry has a higher count, the two swap and
        ' qs resets to 0, so the scan restarts at slot 1 after the increment. For example, counts
        ' 1,3,2 become 3,1,2 and then 3,2,1.
        Do Until gsympassassociation(qs) = ""
            noswap = True
            qs7 = qs + 1
            Do Until gsympasscount(qs7) = "" Or noswap = False
                If Val(gsympasscount(qs7)) > Val(gsympasscount(qs)) Then
                    quer4 = gsympassassociation(qs)
                    qs9 = gsympasscount(qs)
                    gsympassassociation(qs) = gsympassassociation(qs7)
                    gsympasscount(qs) = gsympasscount(qs7)
                    gsympassassociation(qs7) = quer4
                    gsympasscount(qs7) = qs9
                    noswap = False
                    qs = 0
                End If
                qs7 = qs7 + 1
            Loop
            qs = qs + 1
        Loop

        ' Only the report text is returned; the sorted tally stays in the two shared arrays.
        GetInquiryItemsDiseaseAssociation = quer1

    End Function
End Module
