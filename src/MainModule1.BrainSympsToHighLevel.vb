' Maps a pair of free-text symptom phrases onto short category labels, then either adds the
' combined label to a shared pattern string or returns it to the caller.
' ConvertBrainSympsToHighLevel normalises the first phrase with a chain of substring tests that
' each overwrite it. It then appends the label from the first test that matches the second phrase,
' and sets a flag when it does. That flag gates everything after it: with no second-phrase match,
' no pattern string changes and the function returns an empty string. The gpattern strings it
' extends are declared outside the function and keep their contents between calls, so repeated
' calls in "formhlpattern" mode build up comma-separated lists.
Partial Module MainModule1


  ''' <summary>
  ''' optionis selects the mode ("formhlpattern" or "formhlinquiry"), wordis and word2is are the two
  ''' phrases, and globalis names which pattern list to extend in pattern mode. Both phrases are
  ''' passed ByVal, so the rewriting below never reaches the caller's variables.
  ''' </summary>
  Public Function ConvertBrainSympsToHighLevel(ByVal optionis As String, ByVal wordis As String, ByVal word2is As String, ByVal globalis As String) As String
    ' Only ever 0 or 1; it records whether any second-phrase test has matched yet.
    Dim bfoundcount As Short

    ' Every path that does not reach the inquiry branch with a second-phrase match keeps this
    ' empty result, including pattern mode and unrecognised option values.
    ConvertBrainSympsToHighLevel = ""

    ' The tests below are independent Ifs run in order, and each match replaces wordis outright,
    ' so later tests see the replacement rather than the original text and the last matching rule
    ' decides the label. For example "dizziness and fatigue" becomes "vertigo" here, and the
    ' "fatigue" test further down then finds nothing in "vertigo". Text that matches no rule
    ' passes through trimmed but otherwise unchanged.
    wordis = Trim(wordis)
    If InStr(wordis, "appetite") > 0 Then wordis = "eating"

    If InStr(wordis, "balance") > 0 Then wordis = "balance"

    If InStr(wordis, "behavior") > 0 Then wordis = "behavior"
    If InStr(wordis, "behaviour") > 0 Then wordis = "behavior"
    If InStr(wordis, "mood") > 0 Then wordis = "behavior"

    If InStr(wordis, "blind") > 0 Then wordis = "vision"

    If InStr(wordis, "consciousness") > 0 Then wordis = "consciousness"

    If InStr(wordis, "clumsin") > 0 Then wordis = "coordination"
    If InStr(wordis, "difficulty tucking") > 0 Then wordis = "coordination"

    If InStr(wordis, "declin") > 0 Then wordis = "deterioration"
    If InStr(wordis, "deterioration") > 0 Then wordis = "deterioration"
    If InStr(wordis, "discon") > 0 Then wordis = "disconnection"

    If InStr(wordis, "arm control") > 0 Then wordis = "coordination"
    If InStr(wordis, "leg control") > 0 Then wordis = "coordination"

    If InStr(wordis, "deafness") > 0 Then wordis = "hearing"

    If InStr(wordis, "dizzi") > 0 Then wordis = "vertigo"

    If InStr(wordis, "forget") > 0 Then wordis = "memory"
    If InStr(wordis, "coordin") > 0 Then wordis = "coordination"

    ' Because earlier outputs are tested again, "appetite" becomes "eating" above and matches
    ' again here, leaving the same value. A new rule whose output contains a later search string
    ' would likewise be rewritten by that later rule.
    If InStr(wordis, "eating") > 0 Then wordis = "eating"

    If InStr(wordis, "fever") > 0 Then wordis = "fever"

    If InStr(wordis, "eye") > 0 Then wordis = "eye"

    If InStr(wordis, "fatigue") > 0 Then wordis = "fatigue"

    If InStr(wordis, "gaze") > 0 Then wordis = "eye"
    If InStr(wordis, "gait") > 0 Then wordis = "balance"

    If InStr(wordis, "headache") > 0 Then wordis = "headache"
    If InStr(wordis, "language") > 0 Then wordis = "speech"
    If InStr(wordis, "hearing") > 0 Then wordis = "hearing"
    If InStr(wordis, "menstrua") > 0 Then wordis = "hormones"
    If InStr(wordis, "memory") > 0 Then wordis = "memory"
    If InStr(wordis, "noise") > 0 Then wordis = "hearing"
    If InStr(wordis, "neck") > 0 Then wordis = "neck"
    If InStr(wordis, "lump") > 0 Then wordis = "lesion"
    If InStr(wordis, "lesion") > 0 Then wordis = "lesion"

    ' "numbness" becomes "altered sense" here, and the "sense" test below then matches that output
    ' and writes the same label again, so the result holds.
    If InStr(wordis, "numb") > 0 Then wordis = "altered sense"

    ' Once the phrase becomes "pain", no later search string occurs in it. Any other keyword the
    ' original text held, such as "vomit" in "pain and vomiting", is no longer visible, and the
    ' label stays "pain".
    If InStr(wordis, "pain") > 0 Then wordis = "pain"
    If InStr(wordis, "crying") > 0 Then wordis = "pain"
    If InStr(wordis, "period") > 0 Then wordis = "hormones"
    If InStr(wordis, "personality") > 0 Then wordis = "behavior"
    If InStr(wordis, "non-epilep") > 0 Then wordis = "nonepsez"
    If InStr(wordis, "seizure") > 0 Then wordis = "seizures"
    If InStr(wordis, "seizure") > 0 Then wordis = "seizures"
    If InStr(wordis, "sleep") > 0 Then wordis = "sleep"
    If InStr(wordis, "sense") > 0 Then wordis = "altered sense"
    If InStr(wordis, "sensit") > 0 Then wordis = "altered sense"
    If InStr(wordis, "sensation") > 0 Then wordis = "altered sense"
    If InStr(wordis, "sex") > 0 Then wordis = "sex"
    If InStr(wordis, "smell") > 0 Then wordis = "altered sense"
    If InStr(wordis, "speak") > 0 Then wordis = "speech"
    If InStr(wordis, "speech") > 0 Then wordis = "speech"
    If InStr(wordis, "stand straight") > 0 Then wordis = "weak"
    If InStr(wordis, "stumbling") > 0 Then wordis = "balance"
    If InStr(wordis, "swallow") > 0 Then wordis = "swallow"
    If InStr(wordis, "neuro") > 0 Then wordis = "altered sense"

    If InStr(wordis, "taste") > 0 Then wordis = "altered sense"
    If InStr(wordis, "tingling") > 0 Then wordis = "altered sense"
    If InStr(wordis, "tiredness") > 0 Then wordis = "fatigue"

    If InStr(wordis, "spastic") > 0 Then wordis = "paralysis"

    If InStr(wordis, "paralysis") > 0 Then wordis = "paralysis"

    If InStr(wordis, "sound") > 0 Then wordis = "hearing"
    If InStr(wordis, "unable to move") > 0 Then wordis = "paralysis"
    If InStr(wordis, "vision") > 0 Then wordis = "vision"
    If InStr(wordis, "visual") > 0 Then wordis = "vision"
    If InStr(wordis, "vomit") > 0 Then wordis = "vomit"
    If InStr(wordis, "walk") > 0 Then wordis = "walk"
    If InStr(wordis, "weakness") > 0 Then wordis = "weak"

    If InStr(wordis, "pain") > 0 And InStr(wordis, "head") > 0 Then wordis = "headache"

    ' The second phrase is handled the other way: wordis is never replaced again, only extended.
    ' bfoundcount switches to 1 on the first match, so every later test is skipped and the first
    ' match in this order wins.
    word2is = Trim(word2is)
    bfoundcount = 0

    ' Labels are appended with no separator, so a first label "vision" (from "blurred vision") and
    ' a second phrase "numb tingling" give "visionaltered sense". When the first phrase matched
    ' nothing, its raw trimmed text is the prefix, so "xyz" plus "fever" gives "xyzfever".
    If InStr(word2is, "appetite") > 0 Then wordis = wordis + "eating" : bfoundcount = 1

    If bfoundcount = 0 Then
      If InStr(word2is, "balance") > 0 Then wordis = wordis + "balance" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "behavior") > 0 Then wordis = wordis + "behavior" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "behaviour") > 0 Then wordis = wordis + "behavior" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "mood") > 0 Then wordis = wordis + "behavior" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "blind") > 0 Then wordis = wordis + "vision" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "consciousness") > 0 Then wordis = wordis + "consciousness" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "clumsin") > 0 Then wordis = wordis + "coordination" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "difficulty tucking") > 0 Then wordis = wordis + "coordination" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "declin") > 0 Then wordis = wordis + "deterioration" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "deterioration") > 0 Then wordis = wordis + "deterioration" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "discon") > 0 Then wordis = wordis + "disconnection" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "arm control") > 0 Then wordis = wordis + "coordination" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "leg control") > 0 Then wordis = wordis + "coordination" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "deafness") > 0 Then wordis = wordis + "hearing" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "dizzi") > 0 Then wordis = wordis + "vertigo" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "forget") > 0 Then wordis = wordis + "memory" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "coordin") > 0 Then wordis = wordis + "coordination" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "eating") > 0 Then wordis = wordis + "eating" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "fever") > 0 Then wordis = wordis + "fever" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "eye") > 0 Then wordis = wordis + "eye" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "fatigue") > 0 Then wordis = wordis + "fatigue" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "gaze") > 0 Then wordis = wordis + "eye" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "gait") > 0 Then wordis = wordis + "balance" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "headache") > 0 Then wordis = wordis + "headache" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "language") > 0 Then wordis = wordis + "speech" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "hearing") > 0 Then wordis = wordis + "hearing" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "menstrua") > 0 Then wordis = wordis + "hormones" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "memory") > 0 Then wordis = wordis + "memory" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "noise") > 0 Then wordis = wordis + "hearing" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "neck") > 0 Then wordis = wordis + "neck" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "lump") > 0 Then wordis = wordis + "lesion" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "lesion") > 0 Then wordis = wordis + "lesion" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      ' With first-match-wins, position in this chain decides the label. A second phrase "numbness
      ' and pain" stops here with "altered sense" and never reaches the "pain" test.
      If InStr(word2is, "numb") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      ' A second-phrase match on "pain" appends "pain sense", not the "pain" label the first
      ' cascade produces, so the same word yields different text in the two positions.
      If InStr(word2is, "pain") > 0 Then wordis = wordis + "pain sense" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "crying") > 0 Then wordis = wordis + "pain" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "period") > 0 Then wordis = wordis + "hormones" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "personality") > 0 Then wordis = wordis + "behavior" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "non-epilep") > 0 Then wordis = wordis + "nonepsez" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "seizure") > 0 Then wordis = wordis + "seizures" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "seizure") > 0 Then wordis = wordis + "seizures" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "sleep") > 0 Then wordis = wordis + "sleep" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "sense") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "sensit") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "sensation") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "sex") > 0 Then wordis = wordis + "sex" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "speak") > 0 Then wordis = wordis + "speech" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "speech") > 0 Then wordis = wordis + "speech" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "stand straight") > 0 Then wordis = wordis + "weak" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "stumbling") > 0 Then wordis = wordis + "balance" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "swallow") > 0 Then wordis = wordis + "swallow" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "neuro") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "taste") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "tingling") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "tiredness") > 0 Then wordis = wordis + "fatigue" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "spastic") > 0 Then wordis = wordis + "paralysis" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "paralysis") > 0 Then wordis = wordis + "paralysis" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "sound") > 0 Then wordis = wordis + "hearing" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "smell") > 0 Then wordis = wordis + "altered sense" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "unable to move") > 0 Then wordis = wordis + "paralysis" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "vision") > 0 Then wordis = wordis + "vision" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "visual") > 0 Then wordis = wordis + "vision" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "vomit") > 0 Then wordis = wordis + "vomit" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "walk") > 0 Then wordis = wordis + "walk" : bfoundcount = 1
    End If
    If bfoundcount = 0 Then
      If InStr(word2is, "weakness") > 0 Then wordis = wordis + "weak" : bfoundcount = 1
    End If

    If bfoundcount = 0 Then
      If InStr(word2is, "pain") > 0 And InStr(word2is, "head") > 0 Then wordis = wordis + "headache" : bfoundcount = 1
    End If

    ' Pattern mode only records and returns the empty default, and it records nothing unless the
    ' second phrase matched.
    If optionis = "formhlpattern" Then
      If bfoundcount = 1 Then
        ' Each globalis value picks one shared string, and a value not listed here records
        ' nothing. The InStr guard skips the append when wordis already occurs anywhere in the
        ' string, even inside a longer entry. InStr on an empty string returns 0, so the first
        ' entry is always appended, and the list starts with a leading comma: "" becomes
        ' ",visionaltered sense".
        If globalis = "tumor" Then If InStr(gpatterntumour, wordis) = 0 Then gpatterntumour = gpatterntumour & "," & wordis
        If globalis = "migraine" Then If InStr(gpatternmigraine, wordis) = 0 Then gpatternmigraine = gpatternmigraine & "," & wordis
        If globalis = "aneurysm" Then If InStr(gpatternaneurysm, wordis) = 0 Then gpatternaneurysm = gpatternaneurysm & "," & wordis
        If globalis = "infection" Then If InStr(gpatterninfection, wordis) = 0 Then gpatterninfection = gpatterninfection & "," & wordis
        If globalis = "disease process" Then If InStr(gpatterndisease, wordis) = 0 Then gpatterndisease = gpatterndisease & "," & wordis
        If globalis = "immune response" Then If InStr(gpatternimmune, wordis) = 0 Then gpatternimmune = gpatternimmune & "," & wordis
        If globalis = "bleeding" Then If InStr(gpatternbleeding, wordis) = 0 Then gpatternbleeding = gpatternbleeding & "," & wordis
        If globalis = "TIA" Then If InStr(gpatternTIA, wordis) = 0 Then gpatternTIA = gpatternTIA & "," & wordis
        If globalis = "psychiatric" Then If InStr(gpatternpsychiatric, wordis) = 0 Then gpatternpsychiatric = gpatternpsychiatric & "," & wordis
      End If
    ElseIf optionis = "formhlinquiry" Then
      ' Inquiry mode returns the combined label only when the second phrase matched. A match in
      ' the first phrase alone still yields the empty string.
      If bfoundcount = 1 Then
        ConvertBrainSympsToHighLevel = wordis
      End If
    End If
  End Function
End Module
