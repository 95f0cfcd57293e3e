' Builds one delimited record from the disease-entry form's controls and several shared strings,
' and stores its encoded form in gcombinedfield. Each field that is filled in or checked is added
' as a ChrW(2) separator, a two-character tag and then the value, in the order the checks run.
' Free text about especially relevant groups is reduced to letter codes. The incidence wording is
' mapped to a ratio. The typical and ill-pattern symptom lists are merged into a group pattern. A
' closing separator is added before EncodeText runs.
Imports Microsoft.VisualBasic.Strings
Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form

    Private Sub CombineFields()

        Dim smessage As String
        Dim sconclusivesymps As String
        ' The shared output is cleared at the start, so if a later step throws, it holds nothing
        ' rather than an earlier record.
        gcombinedfield = ""
        smessage = ""

        ' Segment layout: if datemod holds "x", this adds ChrW(2) & "02x". Tags do not appear in
        ' numeric order in the record.
        If datemod.Text <> "" Then
            smessage = smessage & ChrW(2) & "02" & datemod.Text
        End If
        If category.Text <> "" Then
            smessage = smessage & ChrW(2) & "04" & category.Text
        End If
        If strong.Text <> "" Then
            smessage = smessage & ChrW(2) & "06" & strong.Text
        End If
        If requiredor.Text <> "" Then
            smessage = smessage & ChrW(2) & "65" & requiredor.Text
        End If
        If requiredand.Text <> "" Then
            smessage = smessage & ChrW(2) & "64" & requiredand.Text
        End If
        If acute.Text <> "" Then
            smessage = smessage & ChrW(2) & "13" & acute.Text
        End If
        If advanced.Text <> "" Then
            smessage = smessage & ChrW(2) & "14" & advanced.Text
        End If
        If conclusivesymps.Text <> "" Then
            sconclusivesymps = RemoveSpaceBeforeComma(gconclusivesymps)
            smessage = smessage & ChrW(2) & "15" & conclusivesymps.Text
        End If
        If conclusivesymps2.Text <> "" Then
            sconclusivesymps = RemoveSpaceBeforeComma(gconclusivesymps2)
            smessage = smessage & ChrW(2) & "58" & conclusivesymps2.Text
        End If
        If conclusivelabs.Text <> "" Then
            smessage = smessage & ChrW(2) & "16" & conclusivelabs.Text
        End If
        'gender
        If male.CheckState = 1 Then smessage = smessage & ChrW(2) & "17m"
        ' Both gender boxes can be checked, giving two tag 17 segments, "17m" then "17f". A
        ' CheckState of 1 is Checked, so an indeterminate box adds nothing.
        If female.CheckState = 1 Then smessage = smessage & ChrW(2) & "17f"

        If hiv.CheckState = 1 Then smessage = smessage & ChrW(2) & "18h"
        'sociodemographic data
        If baby.CheckState = 1 Then smessage = smessage & ChrW(2) & "50b"
        ' Each age group has its own tag, 50 to 53, followed by a fixed letter.
        If child.CheckState = 1 Then smessage = smessage & ChrW(2) & "51c"
        If elderly.CheckState = 1 Then smessage = smessage & ChrW(2) & "52e"
        If adolescent.CheckState = 1 Then smessage = smessage & ChrW(2) & "53a"
        If Text4.Text <> "" Then
            smessage = smessage & ChrW(2) & "54" & Text4.Text
        End If

        ' The onset boxes all share tag 56 and differ only by letter. Several checked boxes give
        ' several 56 segments, in the order A, I, G, S.
        If acuteonset.CheckState = 1 Then smessage = smessage & ChrW(2) & "56A"
        'duration of symptoms
        If insiduousonset.CheckState = 1 Then smessage = smessage & ChrW(2) & "56I"
        If gradualonset.CheckState = 1 Then smessage = smessage & ChrW(2) & "56G"
        If subacuteonset.CheckState = 1 Then smessage = smessage & ChrW(2) & "56S"
        'duration of disease
        If chronic.CheckState = 1 Then smessage = smessage & ChrW(2) & "57C"


        'disease type
        If children.CheckState = 1 Then smessage = smessage & ChrW(2) & "59Y"
        If childbearingage.CheckState = 1 Then smessage = smessage & ChrW(2) & "61Y"
        ' Unlike the other fields, tag 67 is always written. When adjustment is empty, the segment
        ' is just the separator and "67".
        smessage = smessage & ChrW(2) & "67" & adjustment.Text
        If unlikely.Text <> "" Then
            smessage = smessage & ChrW(2) & "69" & unlikely.Text
        End If
        If complicationsa.Text <> "" Then
            ' Here the cleaned text is what gets stored, not the raw box text.
            sconclusivesymps = RemoveSpaceBeforeComma(complicationsa.Text)
            smessage = smessage & ChrW(2) & "62" & sconclusivesymps
        End If
        If especiallyrelevant.Text <> "" Then
            sconclusivesymps = ""
            ' The raw text is kept in the shared gsaverelevant, so it outlives this call.
            gsaverelevant = especiallyrelevant.Text
            ' Matching ignores case and finds substrings anywhere, so "children" also matches
            ' CHILD. Codes follow the order of these checks, not the order in the text. For
            ' example, "Pregnant child" gives ".C.P".
            If CShort(InStr(UCase(gsaverelevant), "BABY")) > 0 Then sconclusivesymps = sconclusivesymps & ".B"
            If CShort(InStr(UCase(gsaverelevant), "NEONATE")) > 0 Then sconclusivesymps = sconclusivesymps & ".N"
            If CShort(InStr(UCase(gsaverelevant), "CHILD")) > 0 Then sconclusivesymps = sconclusivesymps & ".C"
            If CShort(InStr(UCase(gsaverelevant), "ELDERLY")) > 0 Then sconclusivesymps = sconclusivesymps & ".E"
            If CShort(InStr(UCase(gsaverelevant), "PREGNANT")) > 0 Then sconclusivesymps = sconclusivesymps & ".P"
            If CShort(InStr(UCase(gsaverelevant), "REDUCED IMMUNITY")) > 0 Then sconclusivesymps = sconclusivesymps & ".I"
            If CShort(InStr(UCase(gsaverelevant), "DIABETES")) > 0 Then sconclusivesymps = sconclusivesymps & ".D"
            If CShort(InStr(UCase(gsaverelevant), "POSTMENOPAUSE")) > 0 Then sconclusivesymps = sconclusivesymps & ".X"
            If CShort(InStr(UCase(gsaverelevant), "YOUNG ADULT")) > 0 Then sconclusivesymps = sconclusivesymps & ".Y"
            If CShort(InStr(UCase(gsaverelevant), "NURSING MOTHER")) > 0 Then sconclusivesymps = sconclusivesymps & ".M"
            If CShort(InStr(UCase(gsaverelevant), "POST SURGERY")) > 0 Then sconclusivesymps = sconclusivesymps & ".S"
            If CShort(InStr(UCase(gsaverelevant), "RADIATION THERAPY")) > 0 Then sconclusivesymps = sconclusivesymps & ".R"
            If CShort(InStr(UCase(gsaverelevant), "CHEMOTHERAPY")) > 0 Then sconclusivesymps = sconclusivesymps & ".H"
            If CShort(InStr(UCase(gsaverelevant), "PARAPLEGIC")) > 0 Then sconclusivesymps = sconclusivesymps & ".Q"
            If CShort(InStr(UCase(gsaverelevant), "POSTPARTUM")) > 0 Then sconclusivesymps = sconclusivesymps & ".F"
            If CShort(InStr(UCase(gsaverelevant), "ALCOHOL RELATED")) > 0 Then sconclusivesymps = sconclusivesymps & ".A"
            If CShort(InStr(UCase(gsaverelevant), "DIALYSIS")) > 0 Then sconclusivesymps = sconclusivesymps & ".K"
            If CShort(InStr(UCase(gsaverelevant), "ADOLESCENT")) > 0 Then sconclusivesymps = sconclusivesymps & ".L"
            If CShort(InStr(UCase(gsaverelevant), "HISTORY OF MISCARRIAGE")) > 0 Then sconclusivesymps = sconclusivesymps & ".V"
            If CShort(InStr(UCase(gsaverelevant), "ATHLETES")) > 0 Then sconclusivesymps = sconclusivesymps & ".Z"
            If CShort(InStr(UCase(gsaverelevant), "DRUG USER")) > 0 Then sconclusivesymps = sconclusivesymps & ".U"
            If CShort(InStr(UCase(gsaverelevant), "MENOPAUSAL")) > 0 Then sconclusivesymps = sconclusivesymps & ".W"
            If CShort(InStr(UCase(gsaverelevant), "EPILEPSY")) > 0 Then sconclusivesymps = sconclusivesymps & ".J"
            If CShort(InStr(UCase(gsaverelevant), "CANCER")) > 0 Then sconclusivesymps = sconclusivesymps & ".G"
            If CShort(InStr(UCase(gsaverelevant), "OBESE PATIENT")) > 0 Then sconclusivesymps = sconclusivesymps & ".T"
            ' Tag 20 is written even when no keyword matched. In that case it carries an empty
            ' code list.
            smessage = smessage & ChrW(2) & "20" & sconclusivesymps
        End If
        ' A range is written only when both ends are present. For example, 5 and 12 give "015 to
        ' 12".
        If agefrom1.Text <> "" And ageto1.Text <> "" Then
            smessage = smessage & ChrW(2) & "01" & agefrom1.Text & " to " & ageto1.Text
        End If
        If agefrom2.Text <> "" And ageto2.Text <> "" Then
            smessage = smessage & ChrW(2) & "19" & agefrom2.Text & " to " & ageto2.Text
        End If
        If countryarea.Text <> "" Then
            smessage = smessage & ChrW(2) & "21" & countryarea.Text
        End If
        If incidence.Text <> "" Then
            sconclusivesymps = incidence.Text
            ' The trimmed text is the default value, but the comparisons below use the untrimmed
            ' box text and are case-sensitive. So " rare" is stored as "rare", while "rare"
            ' becomes "1 or less in 150".
            sconclusivesymps = Trim(sconclusivesymps)
            If incidence.Text = "common" Then sconclusivesymps = "1 or less in 20"
            If incidence.Text = "rare" Then sconclusivesymps = "1 or less in 150"
            If incidence.Text = "very rare" Then sconclusivesymps = "1 or less in 1,000"
            If incidence.Text = "extremely rare" Then sconclusivesymps = "1 or less in 15,000"
            If incidence.Text = "extremely extremely rare" Then sconclusivesymps = "1 or less in 150,000"
            If incidence.Text = "less than 100,000 cases worldwide" Then sconclusivesymps = "> 150,000"
            smessage = smessage & ChrW(2) & "22" & sconclusivesymps
        End If
        If mutuallyexclusive.Text <> "" Then
            smessage = smessage & ChrW(2) & "23" & mutuallyexclusive.Text
        End If
        ' The gmaint values come from shared state, not from controls on this form, and are used
        ' as they stand.
        If gmaintsynonyms <> "" Then
            smessage = smessage & ChrW(2) & "24" & (gmaintsynonyms)
        End If
        If images.Text <> "" Then
            smessage = smessage & ChrW(2) & "25" & images.Text
        End If
        If gmainttypical <> "" Then
            ' The typical pattern is passed through EncodePattern and then RemoveCRLF before it is
            ' stored under tag 26.
            sconclusivesymps = EncodePattern(gmainttypical)
            sconclusivesymps = RemoveCRLF(sconclusivesymps)
            smessage = smessage & ChrW(2) & "26" & sconclusivesymps
        End If
        ' The variable is reused to join the typical and ill-pattern lists. "a" and "b" give
        ' "a,b". An empty typical list with ill pattern "b" gives ",b".
        sconclusivesymps = gmainttypical
        If gmaintillpat <> "" Then
            sconclusivesymps = sconclusivesymps & "," & (gmaintillpat)
        End If
        sconclusivesymps = FormSymptomGroupPattern(sconclusivesymps)
        ' Tag 63 is added only when FormSymptomGroupPattern returns something non-empty.
        If sconclusivesymps <> "" Then smessage = smessage & ChrW(2) & "63" & sconclusivesymps
        If gmaintdifferential <> "" Then smessage = smessage & ChrW(2) & "27" & gmaintdifferential
        If gmaintlegals <> "" Then smessage = smessage & ChrW(2) & "28" & gmaintlegals
        If emergency.CheckState = 1 Then smessage = smessage & ChrW(2) & "30Y"
        If suddenonset.CheckState = 1 Then smessage = smessage & ChrW(2) & "31Y"
        If hospital.CheckState = 1 Then smessage = smessage & ChrW(2) & "32Y"
        ' Both likely-sex boxes share tag 33, so both can appear, m before f.
        If likelymale.CheckState = 1 Then smessage = smessage & ChrW(2) & "33m"
        If likelyfemale.CheckState = 1 Then smessage = smessage & ChrW(2) & "33f"
        If gmaintincdetails <> "" Then
            smessage = smessage & ChrW(2) & "34" & (gmaintincdetails)
        End If
        If trauma.CheckState = 1 Then smessage = smessage & ChrW(2) & "35Y"
        If bite.CheckState = 1 Then smessage = smessage & ChrW(2) & "36Y"
        If drugreaction.CheckState = 1 Then smessage = smessage & ChrW(2) & "37Y"
        If environment.CheckState = 1 Then smessage = smessage & ChrW(2) & "38Y"

        If organlist.Text <> "" Then
            smessage = smessage & ChrW(2) & "39" & organlist.Text
        End If
        If pregnancy.CheckState = 1 Then smessage = smessage & ChrW(2) & "40Y"
        ' The trailing separator means every value, the last one included, is followed by ChrW(2).
        smessage = smessage & ChrW(2)
        ' The whole record is encoded in one step, and gcombinedfield is the only result this
        ' method leaves.
        gcombinedfield = EncodeText(smessage)

    End Sub
End Class
