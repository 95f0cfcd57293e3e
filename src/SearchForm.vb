' Provides a keyword search over the loaded illness records. Up to four comma-separated inquiry
' boxes are split into uppercase terms, optionally widened with a built-in synonym table, and
' tested against the record field chosen in Combo1. Terms within one box are alternatives, while
' the boxes act as successive conditions, so a record is listed only when every filled box up to
' the first empty one has a match. Each match goes into List1 as a translated name followed by the
' bracketed field text, and selecting a line maps the name back to a record index in
' patternpointer before DiseaseEntry is shown. Menu samples fill the boxes and call search_Click
' directly, and all record data and result state live in shared arrays outside the form.
Option Strict Off
Option Explicit On
Friend Class SearchForm
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Stretches List1 to fill the form below its top edge, keeping fixed margins, and resets the
	''' cursor after a search has set it to wait. On Error Resume Next means a form shrunk smaller
	''' than those margins skips any assignment that fails instead of raising an error.
	''' </summary>
	Private Sub ChangeWindowSize()
		On Error Resume Next
		List1.Height = Me.Height - List1.Top - 80
		List1.Width = Me.Width - 50
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		
	End Sub
	
	''' <summary>
	''' Clears all four inquiry boxes and the result list; Combo1, the checkboxes and Label3 keep
	''' their current values.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		inquiry1.Text = ""
		inquiry2.Text = ""
		inquiry3.Text = ""
		inquiry4.Text = ""
		List1.Items.Clear()
	End Sub
	
	Private Sub SearchForm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		' Activated fires each time the form regains focus, so the empty first slot is the guard
		' that fills the table only once. search_Click adds the rest of a group whenever a typed
		' term occurs anywhere inside the group string, so entries must stay uppercase, and the
		' slot after the last group must stay empty to end that scan.
		If synonyms(1) = "" Then
			' Initialise words' equivalents
			Dim i As Integer
			i = 0
			i = i + 1 : synonyms(i) = "ARTERIOSCLEROSIS,ATHROSCLEROSIS,ATHEROSCLEROSIS"
			i = i + 1 : synonyms(i) = "ACNE,PIMPLE,BLACKHEAD,WHITEHEAD"
			i = i + 1 : synonyms(i) = "BOWEL,INTESTIN,CACEUM"
			i = i + 1 : synonyms(i) = "BREAST,NIPPLE"
            i = i + 1 : synonyms(i) = "DIALYSIS,HEMODIALYSIS,HAEMODIALYSIS"
            i = i + 1 : synonyms(i) = "FEVER,PYREXIA,TEMPERATURE"
            i = i + 1 : synonyms(i) = "GENITAL,SEX,PENIS,PENILE,VULVA,VAGINA,CLIT"
            i = i + 1 : synonyms(i) = "HEART,CARDIA,CARDIO"
            i = i + 1 : synonyms(i) = "HYPERTENSION,HIGH BLOOD PRESSURE"
            i = i + 1 : synonyms(i) = "HYPOTENSION,LOW BLOOD PRESSURE"
            i = i + 1 : synonyms(i) = "ITCH,PRURIT,ITCHY,ITCHING"
            i = i + 1 : synonyms(i) = "KIDNEY,RENAL,ADREN,NEPHR,FLANK"
            i = i + 1 : synonyms(i) = "LIVER,HEPAT"
            i = i + 1 : synonyms(i) = "LUMP,LESION,GROWTH,MASS,TUMOR,TUMOUR,NODUL"
            ' PENIS and PENILE also appear in the earlier genital group, so either term pulls in
            ' the words of both groups.
            i = i + 1 : synonyms(i) = "PENIS,PENILE,SCROTUM,TESTES,TESTI"
            i = i + 1 : synonyms(i) = "RASH,DERMAT,ERUPTION,PETACH"
            i = i + 1 : synonyms(i) = "RED,ERYTHEM"
            i = i + 1 : synonyms(i) = "SWELL,SWOLL,INFLAM,WHELT,WELT"
            i = i + 1 : synonyms(i) = "URIN,BEDWET,BED WET"
            i = i + 1 : synonyms(i) = "VISION,VISUAL,SEEING,EYE,RETINA"
            ' Stems match by substring, so a typed VULV also hits the earlier genital group
            ' through VULVA.
            i = i + 1 : synonyms(i) = "VULV,VAGIN"
            i = i + 1 : synonyms(i) = "WATER,BATH,SWIM,SHOWER,WASH,SEA"
            i = i + 1 : synonyms(i) = "YAWN,TIRED,DROWS,LETHARG,MALAIS"
		End If
		inquiry1.Focus()
	End Sub
	
	Private Sub SearchForm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Pressing F3 (key code 114) closes the form.
		If KeyCode = 114 Then
			Me.Close()
		End If
	End Sub
	
	''' <summary>
	''' Builds gbigone2 as one uppercase string per record (translated name, a space, then illdesc),
	''' walking illness() from index 1 up to the first empty name. The array is cleared first so
	''' that slots past the last record hold nothing from an earlier load.
	''' </summary>
	Private Sub SearchForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Integer
		
		Array.Clear(gbigone2, 0, gbigone2.Length)
		i = 1
		Do While illness(i) <> ""
			gbigone2(i) = TranslateDescription(illness(i))
			gbigone2(i) = gbigone2(i) & " " & illdesc(i)
			gbigone2(i) = UCase(gbigone2(i))
			i = i + 1
		Loop 
		
		' These item strings are compared verbatim with Combo1.Text in search_Click and
		' List1_SelectedIndexChanged, so renaming one here needs the same change there.
		Combo1.Items.Add("Description")
		Combo1.Items.Add("Articles")
		Combo1.Items.Add("Diagnosis")
		Combo1.Items.Add("Treatment")
		Combo1.Items.Add("Differential Diagnosis")
		Combo1.Items.Add("Causes and Associations")
		Combo1.Items.Add("History/Risks")
		Combo1.Items.Add("Incidence")
		Combo1.Items.Add("Symptoms/Signs")
		Combo1.Items.Add("Medications")
		Combo1.Items.Add("Try other fields (uses first search word only)")
		Combo1.Text = "Description"
		' Places the form at the top-left corner of the screen.
		Me.Top = 0
		Me.Left = 0
		inquiry1.Focus()
	End Sub
	
	Private Sub SearchForm_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		ChangeWindowSize()
	End Sub
	
	''' <summary>
	''' Turns a result line back into a record index. Normal results look like NAME   [field text],
	''' so everything before the first "[" is the translated name. Lines from "Try other fields"
	''' have no bracket and are used whole, while bracketless lines in any other mode are ignored.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		Dim selection As String
		Dim brackpos As Integer
		Dim j As Integer
		Dim k As Integer
		Dim Transi As String
		
		selection = List1.SelectedItem
		selection = Trim(selection)
		
		brackpos = InStr(selection, "[")
		If brackpos = 0 And Combo1.Text <> "Try other fields (uses first search word only)" Then Exit Sub
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		If Combo1.Text <> "Try other fields (uses first search word only)" Then
			Transi = Mid(selection, 1, brackpos - 1)
		Else
			Transi = selection
		End If
		Transi = Trim(Transi)
		
		' Compares each record's translated name with the extracted one, and j stops the loop at
		' the first equal name. Duplicate names therefore resolve to the earliest record, and
		' patternpointer keeps its previous value when nothing matches.
		j = 0
		k = 1
		Do While illness(k) <> "" And j = 0
			selection = TranslateDescription(illness(k))
			If selection = Transi Then
				j = 1
				patternpointer = k
			End If
			k = k + 1
		Loop 
		
		' DiseaseEntry is shown only when patternpointer holds a positive index.
		If patternpointer > 0 Then DiseaseEntry.Show()
	End Sub
	
	Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBack.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' End stops the whole application at once.
	''' </summary>
	Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
		End
	End Sub
	
	''' <summary>
	''' mnkidney.Click is also handled by mnkidney_Click_1, which sets its own query, runs its own
	''' search and clears gtrialsampleinquiry afterwards.
	''' </summary>
	Public Sub mnKidney_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnkidney.Click
		Label3.Text = "Searching for: suspected kidney pain"

        ' A record must contain one kidney term and also one pain term in the selected field.
        inquiry1.Text = "kidney,flank,renal"
        inquiry2.Text = "pain,sore,comfort"
        inquiry3.Text = ""
        inquiry4.Text = ""

        gtrialsampleinquiry = True
        ' Calling the Click handler directly runs the same search as the button, using whatever
        ' field Combo1 currently shows because this sample leaves it unchanged.
        search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
		' Both globals are set before Databank.Show is called, which is the order needed if
		' Databank reads them while it loads.
		gwantdoctitle = "SEARCH"
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		gdatabankdatabasename = "helpfile"
		
		Databank.Show()
	End Sub
	
	Public Sub mnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
			
	End Sub
	
	''' <summary>
	''' All four boxes are filled, so a record needs a lesion term, a colour, a growth wording and
	''' ABDOMEN, all in the selected field.
	''' </summary>
	Public Sub mnSample8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSample8.Click
		Label3.Text = "Searching for: enlarging red or brown-red rash on abdomen"

        inquiry1.Text = "rash,skin lesion"
        inquiry2.Text = "red,brown"
        inquiry3.Text = "enlarging,expanding,enlarged,getting bigger,growing in size"
        inquiry4.Text = "abdomen"

        search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub mnSampleEye_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSampleEye.Click
		Label3.Text = "Searching for: eye symptoms"
		
		inquiry1.Text = "eye,retina,ocular,iris,optic disk,optic disk,pupil"
		inquiry2.Text = "swelling,swollen,oedema,odematous,edema,edematous"
		inquiry3.Text = "red,inflammed,inflammation"
		inquiry4.Text = ""
		
		' Setting Combo1 before searching makes the terms test gxlatedpattern rather than the
		' description.
		Combo1.Text = "Symptoms/Signs"
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub Sample1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sample1.Click
		Label3.Text = "Searching for: plasma sodium concentration less than 135 mmol/L"
		
		inquiry1.Text = "plasma"
		inquiry2.Text = "sodium"
		inquiry3.Text = "less than"
		inquiry4.Text = ""
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub Sample2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sample2.Click
		Label3.Text = "Searching for: premature closing of the cranial suture lines"
		
		inquiry1.Text = "premature"
		inquiry2.Text = "closing"
		inquiry3.Text = "cranial suture"
		inquiry4.Text = ""
		
		Combo1.Text = "Description"
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub Sample3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sample3.Click
		Label3.Text = "Searching for: abnormally high acidity in tissues"
		
		' Keys match as substrings, so ABNORMAL also hits ABNORMALLY and ACID hits ACIDITY or
		' ACIDOSIS.
		inquiry1.Text = "abnormal,unusual,elevated"
		inquiry2.Text = "tissue"
		inquiry3.Text = "acid"
		inquiry4.Text = ""
		
		Combo1.Text = "Causes and Associations"
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub Sample4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sample4.Click
		Label3.Text = "Searching for: hard to arouse"
		
		inquiry1.Text = "hard,difficult,unable"
		inquiry2.Text = "arouse,awaken"
		inquiry3.Text = ""
		inquiry4.Text = ""
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Public Sub Sample5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sample5.Click
		Label3.Text = "Searching for: angiographic evidence of significant coronary artery obstruction"
		
		' ANGIOGRAPH is a stem that matches ANGIOGRAPHY and ANGIOGRAPHIC by substring.
		inquiry1.Text = "angiograph"
        inquiry2.Text = "coronary,heart"
        inquiry3.Text = ""
        inquiry4.Text = ""
		
		Combo1.Text = "Diagnosis"
		
		search_Click(Analysis1, New System.EventArgs())
	End Sub
	
	Private Sub mnBack_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBack.Click
        Me.Close()

    End Sub

    Private Sub inquiry1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inquiry1.TextChanged

    End Sub

    ''' <summary>
    ''' Runs in three stages: parse and expand the four boxes into key1 to key4, test each record's
    ''' selected field against them, then list matches and report none or too many. Each key array
    ''' is 1-based and ends at its first empty slot. More than 100 terms in one box would index past
    ''' the array and end the search through On Error GoTo Done.
    ''' </summary>
    Private Sub search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search.Click
        Dim ok, OK1, ok2, OK3, doit As Boolean
        Dim key1(100) As String
        Dim key2(100) As String
        Dim key3(100) As String
        Dim key4(100) As String
        Dim illnesscount As Integer
        Dim i As Short
        Dim getout As Boolean
        Dim yes As String
        Dim ipos1 As Integer
        Dim startchardelim As String
        Dim total As String
        Dim j As Integer
        Dim k As Integer
        Dim synonymindex As Integer
        Dim totalzz As String
        Dim newfield As String
        Dim description As String

        
        ' Only the first box is required, and a record's match counts boxes only up to the first
        ' empty one (see the doit rules below).
        If inquiry1.Text = "" Then
            MsgBox("No search entered")
            Exit Sub
        End If


        ' From here any runtime error jumps to Done, which only restores the cursor, so a failure
        ' ends the search quietly with whatever lines were already added.
        On Error GoTo Done

        ' Unchecking CheckBox2 raises its CheckedChanged event at once. Setting checkbox to 1
        ' around that line makes CheckBox2_CheckedChanged_1 return early instead of replacing the
        ' list, and resetting it to 0 lets a later user click work.
        If CheckBox2.Checked Then
            checkbox = 1
            CheckBox2.Checked = False
            checkbox = 0
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        totalzz = ""

        List1.Items.Clear()


        ' ParseUsingComma leaves its terms in the shared word() array, which synonym expansion
        ' later overwrites. Each box's terms are therefore first copied, uppercased, into
        ' gsaveword. Clearing gsaveword first stops terms from a longer earlier box from running
        ' past the end of this one.
        Array.Clear(gsaveword, 0, gsaveword.Length)
        ParseUsingComma((inquiry1.Text))
        i = 1
        Do While word(i) <> ""
            gsaveword(i) = UCase(word(i))
            i = i + 1
        Loop


        j = 1
        i = 1

        ' First-box terms never get synonyms. With CheckBox1 checked they are padded with one
        ' space on each side and left untrimmed, so RED matches " RED " but not REDNESS. A term at
        ' the very start or end of the field text then has no surrounding space and does not
        ' match.
        Do While gsaveword(i) <> ""
            If CheckBox1.Checked = True Then
                gsaveword(i) = " " & gsaveword(i) & " "
            End If
            key1(j) = gsaveword(i)

            If CheckBox1.Checked = False Then
                key1(j) = Trim(key1(j))
            End If

            j = j + 1
            synonymindex = 1
            i = i + 1

        Loop

        ' With CheckBox1 checked, each term is followed by every other word of each synonym group
        ' whose string contains it. Example: RED occurs in "RED,ERYTHEM", so key2 becomes RED,
        ' ERYTHEM. A word equal to the typed term is skipped, but two typed terms in the same
        ' group add its words twice.
        If inquiry2.Text <> "" Then
            Array.Clear(gsaveword, 0, gsaveword.Length)
            ParseUsingComma((inquiry2.Text))
            i = 1

            Do While word(i) <> ""
                gsaveword(i) = UCase(word(i))
                i = i + 1
            Loop

            j = 1

            i = 1

            Do While gsaveword(i) <> ""
                key2(j) = gsaveword(i)
                key2(j) = Trim(key2(j))
                j = j + 1
                synonymindex = 1
                If CheckBox1.Checked = True Then
                    Do While synonyms(synonymindex) <> ""
                        If InStr(synonyms(synonymindex), Trim(gsaveword(i))) > 0 Then
                            ' This call overwrites word(), which is why the outer loop reads the
                            ' gsaveword copy.
                            ParseUsingComma((synonyms(synonymindex)))
                            k = 1
                            Do While word(k) <> ""
                                If word(k) <> gsaveword(i) Then
                                    key2(j) = word(k)
                                    key2(j) = Trim(key2(j))
                                    j = j + 1
                                End If
                                k = k + 1
                            Loop
                        End If
                        synonymindex = synonymindex + 1
                    Loop
                End If
                i = i + 1

            Loop
        End If

        ' The third and fourth boxes repeat the second box's expansion, each restarting j at 1 so
        ' their arrays are independent.
        If inquiry3.Text <> "" Then
            Array.Clear(gsaveword, 0, gsaveword.Length)
            ParseUsingComma((inquiry3.Text))
            i = 1
            Do While word(i) <> ""
                gsaveword(i) = UCase(word(i))
                i = i + 1
            Loop
            j = 1
            i = 1
            Do While gsaveword(i) <> ""
                key3(j) = gsaveword(i)
                key3(j) = Trim(key3(j))
                j = j + 1
                If CheckBox1.Checked = True Then
                    synonymindex = 1
                    Do While synonyms(synonymindex) <> ""
                        If InStr(synonyms(synonymindex), Trim(gsaveword(i))) > 0 Then
                            ParseUsingComma((synonyms(synonymindex)))
                            k = 1
                            Do While word(k) <> ""
                                If word(k) <> gsaveword(i) Then
                                    key3(j) = word(k)
                                    key3(j) = Trim(key3(j))
                                    j = j + 1
                                End If
                                k = k + 1
                            Loop
                        End If
                        synonymindex = synonymindex + 1
                    Loop
                End If
                i = i + 1

            Loop
        End If

        If inquiry4.Text <> "" Then
            Array.Clear(gsaveword, 0, gsaveword.Length)
            ParseUsingComma((inquiry4.Text))
            i = 1
            Do While word(i) <> ""
                gsaveword(i) = UCase(word(i))
                i = i + 1
            Loop
            j = 1
            i = 1
            Do While gsaveword(i) <> ""
                key4(j) = gsaveword(i)
                key4(j) = Trim(key4(j))
                j = j + 1
                If CheckBox1.Checked = True Then
                    synonymindex = 1
                    Do While synonyms(synonymindex) <> ""
                        If InStr(synonyms(synonymindex), Trim(gsaveword(i))) > 0 Then
                            ParseUsingComma((synonyms(synonymindex)))
                            k = 1
                            Do While word(k) <> ""
                                If word(k) <> gsaveword(i) Then
                                    key4(j) = word(k)
                                    key4(j) = Trim(key4(j))
                                    j = j + 1
                                End If
                                k = k + 1
                            Loop
                        End If
                        synonymindex = synonymindex + 1
                    Loop
                End If
                i = i + 1
            Loop
        End If

        getout = False
        ' Whole file loop with key
        illnesscount = 0
        ' Walks every record from index 1 to the first empty name. The field named by Combo1 is
        ' translated and uppercased so it compares with the uppercase keys. Incidence and
        ' History/Risks cut fields 22 and 28 from the raw record via GetFieldFromMain, and
        ' Symptoms/Signs uses gxlatedpattern without TranslateDescription.
        i = 1
        Do While illness(i) <> ""
            OK1 = False
            ok2 = False
            OK3 = False
            ok = False
            ' Strip out description field
            If Combo1.Text = "Description" Then
                description = TranslateDescription((illdesc(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Diagnosis" Then
                description = TranslateDescription((diagnosis(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Treatment" Then
                description = TranslateDescription((treatment(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Medications" Then
                description = TranslateDescription((medication(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Causes and Associations" Then
                description = TranslateDescription((commoncauses(i)))
                description = UCase(description)
            End If

            If Combo1.Text = "Incidence" Then
                totalzz = TranslateDescription((GetFieldFromMain((elements(i)), "22")))
                description = totalzz
                description = UCase(description)
            End If

            If Combo1.Text = "History/Risks" Then
                totalzz = TranslateDescription((GetFieldFromMain((elements(i)), "28")))
                description = totalzz
                description = UCase(description)
            End If

            If Combo1.Text = "Articles" Then
                description = TranslateDescription((articles(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Differential Diagnosis" Then
                description = TranslateDescription((elements(i)))
                description = UCase(description)
            End If
            If Combo1.Text = "Symptoms/Signs" Then
                description = gxlatedpattern(i)
                description = UCase(description)
            End If


            ' Replaces the text just built with field 27 cut directly from the raw record. The
            ' marker is Chr(2) followed by "27", the text starts 3 characters later and ends
            ' before the next Chr(2). Example: in "x" & Chr(2) & "27ABC" & Chr(2) & "y", ipos1 is
            ' 2, Mid from 5 gives "ABC" & Chr(2) & "y", and the cut leaves "ABC". Without the
            ' marker, the untranslated record is searched as it is.
            If Combo1.Text = "Differential Diagnosis" Then
                description = (elements(i))
                startchardelim = Chr(2) & "27"
                ipos1 = InStr(1, description, startchardelim)
                If ipos1 > 0 Then
                    description = Mid(description, ipos1 + 3, 60000)
                    ipos1 = InStr(description, Chr(2))
                    If ipos1 > 0 Then
                        description = Mid(description, 1, ipos1 - 1)
                    End If
                    description = UCase(description)
                    description = Trim(description)
                    description = TranslateDescription((description))
                End If
            End If

            ' Search through first search words
            k = 1
            ' OK1 turns true if any key1 term occurs anywhere in the field text, since InStr tests
            ' for a substring.
            Do While key1(k) <> ""
                If InStr(description, key1(k)) > 0 Then
                    OK1 = True
                End If

                k = k + 1
            Loop

            ' Look for second word (pattern)
            If inquiry2.Text <> "" And OK1 = True Then
                ' Each later box is tested only when all earlier boxes matched, so ok2, OK3 and ok
                ' can only become true in that order.
                k = 1
                Do While key2(k) <> ""
                    If InStr(description, key2(k)) > 0 Then
                        ok2 = True
                    End If

                    k = k + 1
                Loop
            End If

            ' Look for third word (pattern)
            If inquiry3.Text <> "" And OK1 = True And ok2 = True Then
                k = 1
                Do While key3(k) <> ""
                    If InStr(description, key3(k)) > 0 Then
                        OK3 = True
                    End If
                    k = k + 1
                Loop
            End If


            ' Look for 4th word (pattern)
            If inquiry4.Text <> "" And OK1 = True And ok2 = True And OK3 = True Then
                k = 1
                Do While key4(k) <> ""
                    If InStr(description, key4(k)) > 0 Then
                        ok = True
                    End If
                    k = k + 1
                Loop
            End If

            ' The rule applied depends on which boxes are filled, and the first empty box ends the
            ' conditions. Example: with boxes 1, 2 and 4 filled but box 3 empty, the second rule
            ' applies, so OK1 and ok2 suffice and box 4 is ignored. With only box 1 filled, OK1
            ' alone is enough.
            If OK1 = True Then
                doit = False
                If inquiry2.Text = "" Then
                    doit = True
                End If
                If inquiry2.Text <> "" And inquiry3.Text = "" And ok2 = True Then
                    doit = True
                End If
                If inquiry3.Text <> "" And inquiry4.Text = "" And ok2 = True And OK3 = True Then
                    doit = True
                End If
                If inquiry4.Text <> "" And ok2 = True And OK3 = True And ok = True Then
                    doit = True
                End If
                ' The shown text is fetched again for the chosen field; History/Risks has no
                ' branch here and reuses totalzz from the field-28 lookup above. A match whose
                ' text is empty adds no line but still counts toward the 200 limit and still
                ' prevents the "No information" message.
                If doit = True Then
                    yes = illness(i)
                    yes = TranslateDescription((yes))

                    If Combo1.Text = "Description" Then
                        totalzz = TranslateDescription((illdesc(i)))
                    End If
                    If Combo1.Text = "Diagnosis" Then
                        totalzz = TranslateDescription((diagnosis(i)))
                    End If
                    If Combo1.Text = "Articles" Then
                        totalzz = TranslateDescription((articles(i)))
                    End If
                    If Combo1.Text = "Treatment" Then
                        totalzz = TranslateDescription((treatment(i)))
                    End If
                    If Combo1.Text = "Medications" Then
                        totalzz = TranslateDescription((medication(i)))
                    End If

                    If Combo1.Text = "Symptoms/Signs" Then
                        totalzz = LCase((gxlatedpattern(i)))
                    End If
                    If Combo1.Text = "Differential Diagnosis" Then
                        totalzz = TranslateDescription((GetFieldFromMain((elements(i)), "27")))
                    End If
                    If Combo1.Text = "Causes and Associations" Then
                        totalzz = TranslateDescription((commoncauses(i)))
                    End If
                    If Combo1.Text = "Incidence" Then
                        totalzz = TranslateDescription((GetFieldFromMain((elements(i)), "22")))
                        description = totalzz
                        description = UCase(description)
                    End If

                    If totalzz <> "" Then

                        ' The NAME   [text] format is what List1_SelectedIndexChanged splits at
                        ' the first "[" to recover the name.
                        totalzz = yes & "   " & "[" & totalzz & "]"
                        List1.Items.Add(totalzz)
                    End If
                    getout = True
                    illnesscount = illnesscount + 1
                End If
            End If
            ' Look for possible matches in other search categories
            If Combo1.Text = "Try other fields (uses first search word only)" Then
                ' Joins fields 06, 13 and 14 (through TranslateDiagCode) with fields 04, 65, 64,
                ' 25 and 15 (through TranslateDescription). The bare name is listed when the first
                ' term of the first box occurs in that text, ignoring case; other terms and boxes
                ' play no part here.
                total = ""
                newfield = GetFieldFromMain((elements(i)), "06")
                newfield = TranslateDiagCode(newfield)
                
                total = total & " " & newfield & " " & TranslateDescription((GetFieldFromMain((elements(i)), "04"))) & TranslateDescription((GetFieldFromMain((elements(i)), "65"))) & TranslateDescription((GetFieldFromMain((elements(i)), "64"))) & TranslateDescription((GetFieldFromMain((elements(i)), "25")))
                newfield = GetFieldFromMain((elements(i)), "13")
                newfield = TranslateDiagCode(newfield)
                total = total & " " & newfield & " "
                newfield = GetFieldFromMain((elements(i)), "14")
                newfield = TranslateDiagCode(newfield)
                total = total & " " & newfield & " " & TranslateDescription((GetFieldFromMain((elements(i)), "15")))
                If InStr(LCase(total), LCase(Trim(key1(1)))) > 0 Then
                    yes = illness(i)
                    yes = TranslateDescription((yes))
                    List1.Items.Add(yes)
                    getout = True
                    illnesscount = illnesscount + 1
                End If
            End If
            i = i + 1
            ' The check runs after each record, so the search stops once the 201st match is
            ' counted, and the lines already listed stay in List1.
            If illnesscount > 200 Then
                MsgBox("Over 200 entries found, search terminating.")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

        Loop

        ' getout is set by a match in either mode, so this message appears only when no record
        ' matched.
        If getout = False Then
            MsgBox("No information")
        End If

' Reached both at the normal end and from On Error GoTo Done.
Done:
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub mnSampleSmart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSampleSmart.Click

    End Sub

    ''' <summary>
    ''' Searches the first box only, for KIDNEY or RENAL in the selected field, and clears
    ''' gtrialsampleinquiry once the search returns.
    ''' </summary>
    Private Sub mnkidney_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnkidney.Click
        Label3.Text = "Searching for: kidney"
        inquiry1.Text = "kidney,renal"
        inquiry2.Text = ""
        inquiry3.Text = ""
        inquiry4.Text = ""

        gtrialsampleinquiry = True
        search_Click(Analysis1, New System.EventArgs())
        gtrialsampleinquiry = False

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub CaseStudyinfectionlungfungalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaseStudyinfectionlungfungalToolStripMenuItem.Click
        Label3.Text = "Searching for a case study"
        inquiry1.Text = "case study"
        inquiry2.Text = "infection"
        inquiry3.Text = "lung,pulmonary"
        inquiry4.Text = "fungus,fungal"

        Combo1.Text = "Description"

        search_Click(Analysis1, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Lists every record with a non-empty field 67 as NAME [value], with the value untranslated,
    ''' so List1_SelectedIndexChanged can open it like a search result. It runs on both checking and
    ''' unchecking, except while search_Click unchecks the box with checkbox at 1.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim adj As String
        Dim description As String
        Dim w As Integer
        Dim draftlines As Boolean
        If checkbox = 1 Then
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        List1.Items.Clear()

        w = 1
        Do While illness(w) <> ""
            adj = GetFieldFromMain((elements(w)), "67") 'adjust value
            If adj <> "" Then
                description = TranslateDescription((illness(w))) & " " & "[" & adj & "]"
                List1.Items.Add((description))

                draftlines = True

            End If
            w = w + 1
        Loop
        If draftlines = False Then MsgBox("No informaiton")

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' A record is listed only if its pattern text holds a fever term, a malaise term, a urine term
    ''' and an itch term.
    ''' </summary>
    Private Sub FevermalaiserashurineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FevermalaiserashurineToolStripMenuItem.Click
        Label3.Text = "Searching for: angiographic evidence of significant coronary artery obstruction"

        inquiry1.Text = "fever,temperature"
        inquiry2.Text = "malaise,feeling unwell"
        inquiry3.Text = "urine,urinary"
        inquiry4.Text = "itch,irritation,irritated"

        Combo1.Text = "Symptoms/Signs"

        search_Click(Analysis1, New System.EventArgs())

    End Sub

    Private Sub AsAboveButDifferentlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsAboveButDifferentlyToolStripMenuItem.Click
        Label3.Text = "Searching for: angiographic evidence of significant coronary artery obstruction"

        ' Same query reduced to stems: URIN matches URINE and URINARY, IRRIT matches IRRITATION
        ' and IRRITATED, and UNWELL is found inside FEELING UNWELL, so a wider set of wordings
        ' matches.
        inquiry1.Text = "fever,temperature"
        inquiry2.Text = "malaise,unwell"
        inquiry3.Text = "urin"
        inquiry4.Text = "itch,irrit"

        Combo1.Text = "Symptoms/Signs"

        search_Click(Analysis1, New System.EventArgs())

    End Sub
End Class
