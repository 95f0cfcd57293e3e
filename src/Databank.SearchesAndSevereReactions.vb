' Menu handlers for a Windows Forms databank window: three searches over the loaded record arrays,
' two fixed reference texts, a fixed test list and a time stamp. Each search prompts with
' InputBox, pre-filled from gsavesearchtext and saved back to it. It then walks gbigonetitle from
' index 1 until the first empty title, skips titles equal to "0", and adds each matching title to
' List1. List1 is cleared only when the first hit is found, so a search with no hits leaves the
' previous results on screen and shows "Not found". The reference handlers put a heading in Text3
' and build Text1 line by line with the CRLF string nl, while the thyroid handler fills List1
' instead.
Option Strict Off
Option Explicit On
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Keyword search with AND semantics: a record is listed only if every comma-separated term
    ''' occurs in its field "12", read through GetFieldValue. Terms are parsed into the shared
    ''' gtemparray1, and m1 holds how many there are.
    ''' </summary>
    Sub mnSearchKeys_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSearchKeys.Click
        ' Every exit path must reset the cursor, which is why the early Exit Sub below restores
        ' Default first.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim n As Short
        Dim m As Short
        Dim Searchtext As String
        Dim StartPos As Short
        Dim M1 As Short

        Dim Savesearchtext1 As String

        Savesearchtext1 = gsavesearchtext
        ' InputBox returns "" for Cancel as well as for empty input, so both end the search
        ' without touching List1.
        Savesearchtext1 = InputBox("Enter keywords to look for, a comma implies AND relationship", ggeneraltitle, Savesearchtext1)
        If (Savesearchtext1 = "") Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Saved before parsing, because the loop below consumes Savesearchtext1 term by term.
        gsavesearchtext = Savesearchtext1
        m1 = 0
        ' The match loop reads gtemparray1 until it reaches an empty entry, and cleared slots
        ' compare equal to "" in VB. Without this, terms left over from a longer earlier search
        ' would be read after the current ones and could count as matches.
        Array.Clear(gtemparray1, 0, gtemparray1.Length)
        ' Terms are stored from index 1, and the match loop also starts at 1.
        gptr = 1
        ' Peels off one term per comma. Example: "aspirin, rash , itch" gives "ASPIRIN" with
        ' remainder "rash , itch", then "RASH" with remainder "itch". The step after the loop adds
        ' "ITCH", so m1 = 3.
        StartPos = InStr(Savesearchtext1, ",")
        Do While (StartPos > 0)
            gtemparray1(gptr) = UCase(Mid(Savesearchtext1, 1, StartPos - 1))
            gtemparray1(gptr) = Trim(gtemparray1(gptr))
            m1 = m1 + 1
            gptr = gptr + 1
            ' Mid with length 1000 keeps at most 1000 characters after the comma as the remainder.
            Savesearchtext1 = Mid(Savesearchtext1, StartPos + 1, 1000)
            Savesearchtext1 = Trim(Savesearchtext1)
            StartPos = InStr(Savesearchtext1, ",")
        Loop
        ' The text after the last comma, or the whole input when there is no comma, becomes the
        ' final term. A trailing comma leaves it empty, so no extra term is counted.
        If (Savesearchtext1 <> "") Then
            gtemparray1(gptr) = UCase(Savesearchtext1)
            m1 = m1 + 1

        End If

        Dim FOUND1 As Boolean

        FOUND1 = False


        m = 1
        ' Record arrays are scanned until the first empty title, so they must hold an empty entry
        ' after the last record.
        Do While (gbigonetitle(m) <> "")

            If (gbigonetitle(m) = "0") Then
                GoTo Nextm
            End If


            ' Unlike the other two searches, only this one field is searched. Records where it is
            ' empty are skipped.
            Searchtext = GetFieldValue(m, "12")
            If (Searchtext = "") Then
                GoTo Nextm
            End If

            Dim matches As Short

            ' Reset for each record, so a record's count never carries over to the next.
            matches = 0

            n = 1
            ' Once matches reaches m1 the title has just been added, and this condition ends the
            ' loop, so each record is added at most once.
            Do While (gtemparray1(n) <> "" And matches < m1)

                ' Terms are already uppercase and the field is uppercased here, making this a
                ' case-insensitive substring test. "RASH" also matches "RASHES".
                If (InStr(1, UCase(Searchtext), gtemparray1(n)) <= 0) Then
                    GoTo Nextn
                End If
                matches = matches + 1
Nextn:

                ' Checked after every term. It passes only when all m1 terms have matched. Example
                ' with terms "ASPIRIN" and "RASH": after the first term matches, matches is 1 and
                ' the check skips; after the second it is 2 and the title is added.
                If (matches <> m1) Then
                    GoTo Skip1
                End If

                ' The first hit replaces the earlier list. Later hits append.
                If (FOUND1 = False) Then
                    List1.Items.Clear()
                    FOUND1 = True
                End If
                List1.Items.Add(gbigonetitle(m))
Skip1:
                n = n + 1
            Loop

Nextm:
            m = m + 1
        Loop


        ' FOUND1 stays False only when no record matched, and in that case List1 still shows the
        ' previous results.
        If (FOUND1 = False) Then
            MsgBox("Not found")
        End If


        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Two-part search over the translated title and data text. Input is split only at its first
    ''' comma, and a record is listed when part1 occurs and, if part2 is non-empty, part2 also
    ''' occurs. Both parts are required, just as in the keyword search.
    ''' </summary>
    Sub mnsearchor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsearchor.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim t As Short
        Dim Outstr As String
        Dim Searchtext As String
        Dim Savesearchtext1 As String
        Dim part1 As String
        Dim part2 As String
        Dim FOUND1 As Boolean
        Dim add1 As Boolean
        Dim StartPos As Integer
        Savesearchtext1 = gsavesearchtext
        Savesearchtext1 = InputBox("Enter search inquiry", ggeneraltitle, Savesearchtext1)
        If (Savesearchtext1 = "") Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        gsavesearchtext = Savesearchtext1
        ' Uppercasing the query and the record text makes the InStr tests case-insensitive.
        Searchtext = UCase(Savesearchtext1)
        FOUND1 = False
        part1 = Searchtext
        part2 = ""

        ' Only the first comma splits. "rash, fever, itch" gives part1 "RASH" and part2 "FEVER,
        ' ITCH", and part2 must then appear literally.
        StartPos = InStr(part1, ",")
        If (StartPos > 0) Then
            ' Mid with length 32000 takes everything after the comma as part2.
            part2 = Mid(part1, StartPos + 1, 32000)
            part1 = Mid(part1, 1, StartPos - 1)

            ' Trimming happens only when a comma was found, so input without a comma is searched
            ' exactly as typed.
            part1 = Trim(part1)
            part2 = Trim(part2)

        End If


        t = 1
        Do While (gbigonetitle(t) <> "")

            If (gbigonetitle(t) = "0") Then
                GoTo Skip1
            End If

            ' Title and data each pass through TranslateDescription and are joined with one space,
            ' so both are searched as one text.
            Outstr = TranslateDescription(gbigonetitle(t)) & " " & TranslateDescription(gbigonedata(t))
            Outstr = UCase(Outstr)
            StartPos = InStr(1, UCase(Outstr), part1)
            If (StartPos <= 0) Then
                GoTo Skip1
            End If

            add1 = False

            ' With no second part, the part1 hit alone is enough.
            If (part2 = "") Then
                add1 = True
            End If

            If (part2 <> "") Then
                StartPos = InStr(1, UCase(Outstr), part2)
                If (StartPos > 0) Then
                    add1 = True
                End If
            End If

            ' Reached only when part2 is non-empty and absent from the record text.
            If (add1 = False) Then
                GoTo Skip1
            End If


            If (FOUND1 = False) Then
                List1.Items.Clear()
                FOUND1 = True
            End If

            List1.Items.Add(gbigonetitle(t))
Skip1:
            t = t + 1
        Loop

        If (FOUND1 = False) Then
            MsgBox("Not found")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Plain phrase search: the whole input, commas included, must occur as one substring of the
    ''' translated title and data text. "skin rash" matches only where those words stand together
    ''' with one space between them.
    ''' </summary>
    Sub mnSearchText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSearchText.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim m As Short
        Dim Outstr As String
        Dim Searchtext As String
        Dim Searchtext1 As String
        Dim FOUND1 As Boolean

        Searchtext = gsavesearchtext
        Searchtext = InputBox("Enter search inquiry", ggeneraltitle, Searchtext)
        If (Searchtext = "") Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        gsavesearchtext = Searchtext
        ' The uppercase copy is used for matching. Searchtext keeps the typed case for the next
        ' prompt.
        Searchtext1 = UCase(Searchtext)
        FOUND1 = False

        m = 1
        Do While (gbigonetitle(m) <> "")

            If (gbigonetitle(m) = "0") Then
                GoTo Skip1
            End If


            ' Builds the same combined text as the two-part search, so both searches see identical
            ' record text.
            Outstr = TranslateDescription(gbigonetitle(m)) & " " & TranslateDescription(gbigonedata(m))
            Outstr = UCase(Outstr)
            ' A zero from InStr means no occurrence, so the record is skipped.
            If (InStr(Outstr, Searchtext1) <= 0) Then
                GoTo Skip1
            End If
            ' The first hit clears previous results. Later hits only append.
            If (FOUND1 = False) Then
                List1.Items.Clear()
                FOUND1 = True
            End If

            List1.Items.Add(gbigonetitle(m))
Skip1:
            m = m + 1
        Loop

        If (FOUND1 = False) Then
            MsgBox("Not found")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills Text1 with a fixed overview of severe cutaneous drug reactions. First comes a list of
    ''' the seven reactions, then one section per reaction with mucosal lesions, typical skin
    ''' lesions, frequent signs and, where given, causes not related to drugs.
    ''' </summary>
    Sub mnservete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnservete.Click
        Text3.Text = "Severe Cutaneous Reactions Caused by Drug"
        ' nl is set here before use, so the text gets CRLF line breaks whatever value it held
        ' before.
        nl = Chr(13) & Chr(10)
        ' The first assignment replaces any earlier content. Every later line appends.
        Text1.Text = "Steven-Johnson Syndrome"
        Text1.Text = Text1.Text & nl & "Toxic Epidermal Necrolysis"
        Text1.Text = Text1.Text & nl & "Hypersensitivity Syndrome"
        Text1.Text = Text1.Text & nl & "Small-vessel Vasculitis"
        Text1.Text = Text1.Text & nl & "Serum Sickness (or similar to)"
        Text1.Text = Text1.Text & nl & "Anticoagulant-induced Necrosis"
        Text1.Text = Text1.Text & nl & "Angioedema"

        ' Reaction names are uppercased to stand out as section headings. nl & nl leaves a blank
        ' line before each heading.
        Text1.Text = Text1.Text & nl & nl & UCase("Steven-Johnson Syndrome")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- erosions usually at two or more sites"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- small blisters on dusky purpuric macules or atypical targets"

        Text1.Text = Text1.Text & nl & "- rare areas of confluence"

        Text1.Text = Text1.Text & nl & "- detachment of less than or equal to 10% of body surface area"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- 10% to 30% of cases involve:"

        Text1.Text = Text1.Text & nl & "- fever"

        Text1.Text = Text1.Text & nl & "- lesions of the respiratory and gastrointestinal tract"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & nl & "- Postinfectious erythema multiforme major (especially in the case of infection with herpes simplex or mycoplasma)"



        Text1.Text = Text1.Text & nl & nl & UCase("Toxic Epidermal Necrolysis")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & "erosions usually at two or more sites"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- individual lesions similar to those seen in Stevens-Johnson syndrome"

        Text1.Text = Text1.Text & nl & "- confluent erythema"

        Text1.Text = Text1.Text & nl & "- outer layer of epidermis separates readily from basal layer with lateral pressure"

        Text1.Text = Text1.Text & nl & "- large sheet of necrotic epidermis"

        Text1.Text = Text1.Text & nl & "- total detachment of greater than 30% of body surface area"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & "- Nearly all cases involve:"

        Text1.Text = Text1.Text & nl & nl & "-- fever"

        Text1.Text = Text1.Text & nl & "-- acute skin failure"

        Text1.Text = Text1.Text & nl & "-- leukopenia"

        Text1.Text = Text1.Text & nl & "-- lesions of the respiratory and gastrointestinal tract"

        Text1.Text = Text1.Text & nl & nl & UCase("Hypersensitivity Syndrome")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- infrequent"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- severe exanthematous rash (may become purpuric)"

        Text1.Text = Text1.Text & nl & "- exfoliative dermatitis"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- 40% of cases involve:"

        Text1.Text = Text1.Text & nl & "-- fever"

        Text1.Text = Text1.Text & nl & "-- lymphadenopathy"

        Text1.Text = Text1.Text & nl & "-- hepatitis"

        Text1.Text = Text1.Text & nl & "-- nephritis"

        Text1.Text = Text1.Text & nl & "-- carditis"

        Text1.Text = Text1.Text & nl & "-- eosinophilia"

        Text1.Text = Text1.Text & nl & "-- atypical lymphocytes"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & nl & "- cutaneous lymphoma"

        Text1.Text = Text1.Text & nl & nl & UCase("Small-vessel Vasculitis")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- infrequent"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- palpable purpura (most often on the legs)"

        Text1.Text = Text1.Text & nl & "- nodules"

        Text1.Text = Text1.Text & nl & "- ulcerations"

        Text1.Text = Text1.Text & nl & "- urticaria"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- 40% of cases involve:"

        Text1.Text = Text1.Text & nl & "-- the gastrointestinal tract"

        Text1.Text = Text1.Text & nl & "-- neuritis"

        Text1.Text = Text1.Text & nl & "-- fever"

        Text1.Text = Text1.Text & nl & "-- glomerulonephritis"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & "- infection"

        Text1.Text = Text1.Text & nl & "- rheumatic diseases"

        Text1.Text = Text1.Text & nl & "- lymphomas"

        Text1.Text = Text1.Text & nl & nl & UCase("Serum Sickness (or similar to)")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- absent"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- morbilliform lesions (sometimes with urticaria)"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- fever"

        Text1.Text = Text1.Text & nl & "- arthralgias"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & nl & "- infection"

        Text1.Text = Text1.Text & nl & nl & UCase("Anticoagulant-induced Necrosis")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- infrequent"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- erythema then purpura and necrosis (especially of fatty areas)"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- pain in affected areas"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & nl & "- disseminated intravascular coagulopathy"

        ' Selects the spelling from gusaversion: 0 gives "septicaemia" and 1 gives "septicemia".
        ' Any other value adds neither line.
        If (gusaversion = 0) Then
            Text1.Text = Text1.Text & nl & "- septicaemia"
        End If
        If (gusaversion = 1) Then
            Text1.Text = Text1.Text & nl & "- septicemia"
        End If

        ' The last section, so after this handler Text1 holds the whole reference text.
        Text1.Text = Text1.Text & nl & nl & UCase("Angioedema")

        Text1.Text = Text1.Text & nl & nl & "Mucosal Lesions"

        Text1.Text = Text1.Text & nl & nl & "- frequent"

        Text1.Text = Text1.Text & nl & nl & "Typical Skin Lesions"

        Text1.Text = Text1.Text & nl & nl & "- urticaria or swelling of central part of the face"

        Text1.Text = Text1.Text & nl & nl & "Frequent Signs and Symptoms"

        Text1.Text = Text1.Text & nl & nl & "- respiratory distress"

        Text1.Text = Text1.Text & nl & "- cardiovascular collapse"

        Text1.Text = Text1.Text & nl & nl & "Alternate Causes not Related to Drugs"

        Text1.Text = Text1.Text & nl & nl & "- insect stings"

        Text1.Text = Text1.Text & nl & "- foods"

    End Sub
    Sub mnShowAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Replaces List1 with a fixed list of thyroid-related test names and sets the heading.
    ''' </summary>
    Sub mnThyroid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnthyroid.Click
        Text3.Text = "Thyroid Gland"

        ' Cleared unconditionally, unlike the searches, which clear only on their first hit.
        List1.Items.Clear()

        List1.Items.Add("Magnetic Resonance Imagining")
        List1.Items.Add("Radioactive iodine uptake test")
        List1.Items.Add("Thyroglobulin")
        List1.Items.Add("Thyroid antibodies")
        List1.Items.Add("Thyroid binding globulin")
        List1.Items.Add("Thyroid biopsy")
        List1.Items.Add("Thyroid function tests")
        List1.Items.Add("Thyroid scan")
        List1.Items.Add("Thyroid stimulating hormone")
        List1.Items.Add("Thyroid uptake")
        List1.Items.Add("Thyroxine")
        List1.Items.Add("Triiodothyronine")
        List1.Items.Add("Triiodothyronine uptake")
        List1.Items.Add("Ultrasound")

    End Sub
    ''' <summary>
    ''' Inserts the current time at the caret in Text1, then moves the caret to the end and scrolls
    ''' there.
    ''' </summary>
    Sub mnTime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnTime.Click
        ' Any run-time error in a later statement is ignored, and execution continues with the
        ' next statement.
        On Error Resume Next

        On Error Resume Next
        Dim newtext As String
        Dim TextLen As Short
        Dim part1 As String
        Dim part2 As String
        ' CStr formats the time according to the current culture settings.
        newtext = CStr(TimeOfDay)
        ' An empty box simply gets the time. There is nothing to split.
        If (Text1.Text = "") Then
            Text1.Text = newtext
            GoTo Skip1
        End If

        If (Text1.Text = "") Then
            GoTo Skip1
        End If

        TextLen = Text1.TextLength
        ' SelectionStart is zero-based while Mid is one-based, so the text is split at the caret.
        ' Example: "abcdef" with the caret at 3 gives part1 "abc" and part2 "def", and the result
        ' is "abc" & time & "def".
        part1 = Mid(Text1.Text, 1, Text1.SelectionStart)
        ' Mid with length 32000 takes the characters after the caret, up to that many.
        part2 = Mid(Text1.Text, Text1.SelectionStart + 1, 32000)
        Text1.Text = part1 & newtext & part2

Skip1:

        ' Caret goes to the end on both paths, not to just after the inserted time.
        Text1.SelectionStart = Text1.TextLength
        Text1.ScrollToCaret()
    End Sub
    ''' <summary>
    ''' Fills Text1 with a fixed article on medications most often involved in adverse events and
    ''' drug errors. It sets Text3 as the heading.
    ''' </summary>
    Sub mntop10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mntop10.Click

        ' nl is set here before use, so paragraph and list breaks are CRLF regardless of its prior
        ' value.
        nl = Chr(13) & Chr(10)
        Text3.Text = "Top 10 Medications Involved in Adverse Events"
        ' This assignment replaces any earlier content. All following lines append to it.
        Text1.Text = "The Institute of Medicine (IOM) published findings in 1999 on the quality of healthcare in America. That report, 'To Err Is Human: Building a Safer Health System,' concluded that as many as 7000 Americans die from medication errors each year. In July 2006, the IOM released a new report, 'Preventing Medication Errors,' stating that the frequency of medication errors and related injuries was still a serious concern."
        ' Paragraphs are separated by nl & nl, giving a blank line between them. The inner & only
        ' splits long literals and adds no characters.
        Text1.Text = Text1.Text & nl & nl & "A common question that arises is: 'What drugs are most often involved in medication errors?' Matthew " & "Grissinger, RPh, FASCP, is a medication safety analyst with ISMP, the nation's oldest voluntary drug error reporting program, located in Huntingdon, Pennsylvania. His session on 'The Top 10 Adverse Drug Reactions and Medication Errors' drew an audience that filled the meeting hall."
        Text1.Text = Text1.Text & nl & nl & "Grissinger first referred to a study that identified the 10 drugs most commonly implicated in adverse " & "events requiring treatment in a hospital emergency department. The study also documented the frequency with which each of the 10 drugs was involved:"
        ' List entries use a single nl, so each percentage item sits on its own line without gaps.
        Text1.Text = Text1.Text & nl & nl & "Insulin (8%)"
        Text1.Text = Text1.Text & nl & "Anticoagulants (6.2%)"
        Text1.Text = Text1.Text & nl & "Amoxicillin (s) (4.3%)"
        Text1.Text = Text1.Text & nl & "Aspirin (2.5%)"
        Text1.Text = Text1.Text & nl & "Trimethoprim-sulfamethoxazole (2.2%)"
        Text1.Text = Text1.Text & nl & "Hydrocodone/acetaminophen (2.2%)"
        Text1.Text = Text1.Text & nl & "Ibuprofen (2.1%)"
        Text1.Text = Text1.Text & nl & "Acetaminophen (1.8%)"
        Text1.Text = Text1.Text & nl & "Cephalexin (1.6%)"
        Text1.Text = Text1.Text & nl & "Penicillin (1.3%)"
        Text1.Text = Text1.Text & nl & nl & "Unintentional overdoses made up 40% of these ED visits, representing the most prevalent mechanism of injury by far. " & "Other mechanisms included side effects and allergic reactions. Some of the drugs on this list are especially common (eg, hydrocodone and amoxicillin), so the sheer volume of prescriptions written is a major factor."
        Text1.Text = Text1.Text & nl & nl & "The elderly also play a key role in this issue, as they account for 34% of all written prescriptions. " & "The average number of prescriptions for an elderly person in the United States in 2000 was 28.5 per year. " & "That number is estimated to reach 38.5 by the year 2010. Almost a quarter million seniors are " & "hospitalized every year due to reactions between prescription and over-the-counter (OTC) medications."
        Text1.Text = Text1.Text & nl & nl & "Common misuses that lead to adverse drug events are taking incorrect doses, " & "taking doses at the wrong times, forgetting to take doses, or stopping the medication too soon " & "(all nonadherence issues). An example of commonly misused medications can be seen with arthritis therapies. " & "Seventy million Americans suffer from arthritis and joint pain, which translates into 30 million people taking " & "nonsteroidal anti-inflammatory drugs, either prescription or OTC. Misuse of these drugs leads to 103,000 " & "hospitalizations and 16,000 deaths per year. Unnecessary use of nonsteroidal anti-inflammatory drugs also " & "increases avoidable side effects, such as dyspepsia, peptic ulcer, and gastrointestinal bleeding."
        Text1.Text = Text1.Text & nl & nl & "Another high-volume prescription class is the antibiotics. This group represents significant " & "inappropriate prescribing: Twenty-three million antibiotic prescriptions are written for colds, bronchitis, " & "and upper respiratory infections each year, Grissinger said, despite the fact that antibiotics don't kill viruses."

        ' Second heading inside Text1, starting the list of drugs most often involved in errors.
        Text1.Text = Text1.Text & nl & nl & "Top 10 Medications Involved in Drug Errors"
        Text1.Text = Text1.Text & nl & nl & "A somewhat different top 10 list identifies medications that are most commonly misused or mishandled " & "in some way by healthcare professionals. This list is based on information from the United States " & "Pharmacopoeia (USP), which maintains a database of medication errors that are reported anonymously. " & "The figures represent drug errors associated with acute hospital care:"
        Text1.Text = Text1.Text & nl & nl & "Insulin (4% of all medication errors in 2005)"
        Text1.Text = Text1.Text & nl & "Morphine (2.3%)"
        Text1.Text = Text1.Text & nl & "Potassium chloride (2.2%)"
        Text1.Text = Text1.Text & nl & "Albuterol (1.8%)"
        Text1.Text = Text1.Text & nl & "Heparin (1.7%)"
        Text1.Text = Text1.Text & nl & "Vancomycin (1.6%)"
        Text1.Text = Text1.Text & nl & "Cefazolin (1.6%)"
        Text1.Text = Text1.Text & nl & "Acetaminophen (1.6%)"
        Text1.Text = Text1.Text & nl & "Warfarin (1.4%)"
        Text1.Text = Text1.Text & nl & "Furosemide (1.4%)"

        Text1.Text = Text1.Text & nl & nl & "Hospitals and healthcare systems use the USP database to track medication errors and identify trends. " & "Drug errors are defined as unintentional acts committed by healthcare providers involving medications. " & "Grissinger noted that comparable data are unavailable for outpatient care."
        Text1.Text = Text1.Text & nl & nl & "The number 1 error-prone medication is insulin. In fact, a 1998 ISMP study found that 11% of all serious " & "medication errors involve insulin misadministration.[6] Errors include mixing up products with similar " & "packaging (look-alike products); confusing generic listings on computer databases; similarity in names " & "(eg, Humalog and Humulin); and most importantly, confusing the abbreviation 'u' for units with the number 0. " & "ISMP reports that these errors have been occurring for over 30 years."
        Text1.Text = Text1.Text & nl & nl & "The second drug on this list is morphine, which can be extrapolated to include all opioids, Grissinger said. " & "Similar names for some of these drugs often cause confusion, such as:"
        ' Pairs of confusable names are listed one per line, like the percentage lists above.
        Text1.Text = Text1.Text & nl & nl & "Avinza and Evista"
        Text1.Text = Text1.Text & nl & "Morphine and hydromorphone"
        Text1.Text = Text1.Text & nl & "Oxycontin and MS Contin"
        Text1.Text = Text1.Text & nl & "Hydrocodone and oxycodone"
        Text1.Text = Text1.Text & nl & "Oxycodone and codeine"

        Text1.Text = Text1.Text & nl & nl & "In the community pharmacy, these drugs often are stacked close together in a locked area, " & "and many have similar packaging, making it easy to grab the wrong one when dispensing. " & "Another common mistake is mixing up oxycodone with oxycodone ER (extended release), especially in handheld device order entry."
        Text1.Text = Text1.Text & nl & nl & "Morphine oral solutions cause many problems because of the multiple concentrations that are available, " & "all stored close to each other. For example, it would be easy to confuse 'mL' with 'mg'; using 5 mL of " & "morphine 20 mg/mL (100 mg) instead of the prescribed 5 mg (0.25 mL) would lead to overdosing the patient. " & "Alternatively, an intended dose of 1 mL of morphine 20 mg/mL (20 mg) might be given as 1 mL of 10 mg/5 mL (2 mg), " & "thus underdosing the patient. Grissinger also reported a case in which Avinza (morphine ER caps) 30 mg was " & "misinterpreted and dispensed as 'qid' (4 times daily) instead of 'qd' (once daily), causing a near-fatal overdose."
        Text1.Text = Text1.Text & nl & nl & "Acetaminophen is another drug on the error list that causes many problems. It is available in many different " & "strengths, and various measuring devices are available for dispensing it. In addition, it is found in many " & "combination medications, both prescription and OTC. Prescription labels of combination products with " & "acetaminophen can be very confusing for the patient. For example, hydrocodone 10/650 has 650 mg of " & "acetaminophen, but many patients would not know how to interpret that."
        Text1.Text = Text1.Text & nl & nl & "Grissinger reminded the audience that acetaminophen can be toxic, even though it is sold OTC. " & "A recent study showed that acetaminophen-induced liver toxicity accounts for more than 40% of US cases " & "of acute liver failure."
        Text1.Text = Text1.Text & nl & nl & "Antibiotics are the next big group of drugs associated with medication errors. As with opioids, the liquid " & "dose concentrations increase the risk for mistakes. Confusion over measurements in 'mL' vs 'tsp' " & "(teaspoons) can cause a 5-fold overdose or underdose if undetected. In one case, for example, azithromycin " & "suspension was dispensed with directions to take 2.5 tsp daily (equivalent to 12.5 mL) instead of the " & "intended 2.5 mL daily, Grissinger reported. The entire contents of the bottle were administered according " & "to the labeled instructions, and the child developed diarrhea."
        ' The final paragraph, so after this handler Text1 holds the complete article.
        Text1.Text = Text1.Text & nl & nl & "Reconstituting antibiotics can also be problematic. Pharmacists have mistakenly reconstituted antibiotic " & "suspensions with alcohol instead of distilled water."

    End Sub

End Class
