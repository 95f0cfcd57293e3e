' Scores how well a free-text symptom fits a description text, returning 5 for a match and 0
' otherwise. Both strings are lowercased. The symptom then passes through a long run of
' independent topic blocks: each looks for trigger words or an exact menu phrase in the symptom
' and, if one is found, searches the description for related keywords. A last step looks for the
' whole symptom text inside the description. All blocks share one scratch position variable and
' one result that only ever moves from 0 to 5, so the order of the blocks does not change the
' answer.
Option Strict Off
Option Explicit On
Partial Module MainModule1
    ''' <summary>
    ''' Both arguments are passed ByVal, so lowercasing them below leaves the caller's strings
    ''' unchanged. The Short result is either 0 or 5, and matching in several blocks still gives 5,
    ''' not a sum.
    ''' </summary>
    Public Function HighLevelMeasureBrain(ByVal symptomis As String, ByVal patternis As String) As Short

        ' ResultNow starts at 0 and is only ever assigned 5. Every block reuses matchnow to hold
        ' the last InStr result: 0 means not found, and a positive value is a 1-based position.
        Dim ResultNow, matchnow As Short
        ' Tested by the final whole-text check. It is set to 0 below and not changed again in this
        ' method.
        Dim i As Integer


        ' Needed before any InStr call, because InStr returns 1 when the text searched for is
        ' empty, so the final whole-text check would otherwise score 5 for any description.
        ' Nothing compares equal to "" with VB's = operator, so it also returns here, and Return
        ' Nothing gives 0 for a Short.
        If symptomis = "" Then
            Return Nothing
        End If

        i = 0

        ' All keywords below are written in lower case, so lowercasing both inputs makes every
        ' search case-insensitive. For example, "Poor GAIT" becomes "poor gait", and "gait" is
        ' then found at position 6.
        patternis = LCase(patternis)
        symptomis = LCase(symptomis)

        ' Every topic block has the same shape. Its first statement freshly assigns matchnow from
        ' the symptom, so whatever the previous block left never decides entry. Each following If
        ' matchnow = 0 tries one more trigger word, and the chain stops at the first hit.
        matchnow = InStr(symptomis, "gait")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "balance")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "unsteady")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "drag")
        End If

        ' Entry needs either the exact menu phrase or a trigger hit. For example, "unsteady on
        ' feet" gives InStr = 1 for "unsteady". With the description "loss of balance", "balance"
        ' is found at 9 and the result becomes 5.
        If symptomis = "balance problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "balance")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            ' Reached only when "balance" was not in the description. matchnow now holds that 0,
            ' so the next keyword is tried.
            If matchnow = 0 Then
                matchnow = InStr(patternis, "gait")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "learning" here also triggers the cognition and learning blocks further down. Because
        ' each block only sets the result to 5, several blocks matching at once score the same as
        ' one.
        matchnow = InStr(symptomis, "attent")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "concent")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "focus")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "learning")
        End If

        ' The description stem "concentrat" covers both "concentrate" and "concentration". The
        ' later keywords are tried only while nothing has been found.
        If symptomis = "concentration problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "concentrat")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "attention")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "focus")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' Two-word triggers such as "mind fog" must appear with exactly one space between the
        ' words, since InStr compares the characters literally.
        matchnow = InStr(symptomis, "confus")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "deliri")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "mind fog")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "brain fog")
        End If

        ' Matching "confus" in the description catches both "confused" and "confusion".
        If symptomis = "confusion or delirium" Or matchnow > 0 Then
            matchnow = InStr(patternis, "confus")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "deliri")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "learning" is also a trigger in the concentration block above, so a symptom such as
        ' "learning problems" enters both blocks.
        matchnow = InStr(symptomis, "cognition")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "learning")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "academic")
        End If

        If symptomis = "cognition deficits" Or matchnow > 0 Then
            matchnow = InStr(patternis, "cognition")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "learning")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "lighthead" matches "lightheaded" and "light headed" does not; the text is compared
        ' character for character. "loss of consc" is also a trigger in the disorientation block.
        matchnow = InStr(symptomis, "fainting")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "collapse")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "loss of consc")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "blackout")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "lighthead")
        End If

        ' "collaps" is shorter than "collapse" so the description can say "collapsed" or
        ' "collapsing" and still match.
        If symptomis = "collapse or fainting" Or matchnow > 0 Then


            matchnow = InStr(patternis, "collaps")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "faint")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "blackout")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' Any symptom holding "conscious", such as "unconscious" or "loss of consciousness",
        ' enters here. The description is searched with the shorter stem "consc".
        matchnow = InStr(symptomis, "conscious")

        If symptomis = "consciousness problems or alteration in consciousness" Or matchnow > 0 Then
            matchnow = InStr(patternis, "consc")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' The description stem "diabet" covers both "diabetes" and "diabetic".
        matchnow = InStr(symptomis, "diabetic")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "hypoglyca")
        End If

        If symptomis = "diabetes" Or matchnow > 0 Then
            matchnow = InStr(patternis, "diabet")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' A symptom mentioning "suicid" enters this block and is scored against "depress" in the
        ' description.
        matchnow = InStr(symptomis, "depress")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "suicid")
        End If

        If symptomis = "depression" Or matchnow > 0 Then
            matchnow = InStr(patternis, "depress")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' For example, "keeps getting lost" gives InStr = 6 for "getting lost" and enters the
        ' block.
        matchnow = InStr(symptomis, "disorient")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "getting lost")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "loss of consc")
        End If

        If symptomis = "disorientation" Or matchnow > 0 Then
            ' "orienta" matches "orientation" and also "disorientation", since it is found inside
            ' the longer word. "lost" and "dementia" are tried only if this fails.
            matchnow = InStr(patternis, "orienta")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "lost")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "dementia")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If


        ' "eating" also sits inside longer symptom words, such as "overeating", so those enter
        ' this block too.
        matchnow = InStr(symptomis, "anorexia")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "eating")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "loss of appe")
        End If

        If symptomis = "eating problems" Or matchnow > 0 Then
            ' "appetite loss" and "loss of appetite" are tried separately because InStr matches
            ' one exact sequence, so word order in the description matters.
            matchnow = InStr(patternis, "appetite loss")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "loss of appetite")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "eating")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' "behav" is also a trigger in the personality block further down, so a behaviour symptom
        ' can match in either block.
        matchnow = InStr(symptomis, "behav")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "anger")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "outburst")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "personalit")
        End If

        ' Entry uses the trigger words or the long exact menu phrase. The description is then
        ' tried for "emotion", "anger" and "outburst" in that order.
        If symptomis = "emotional problems or anger control problems or mood swings" Or matchnow > 0 Then
            matchnow = InStr(patternis, "emotion")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "anger")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "outburst")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' "eye" is only three letters, so any symptom containing it, such as "eyelid droop",
        ' enters this block. The vision block also searches the description for "eye".
        matchnow = InStr(symptomis, "eye")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "amyblo")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "optic")
        End If

        If symptomis = "eye/s problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "eye")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' "energy" lets a symptom like "low energy" enter. The description is then tried for
        ' "fatigue", "exhaust" and "tired".
        matchnow = InStr(symptomis, "fatigue")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "tired")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "energy")
        End If

        If symptomis = "fatigue" Or matchnow > 0 Then
            matchnow = InStr(patternis, "fatigue")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "exhaust")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "tired")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' These triggers overlap the balance block at the top. A symptom like "gait" enters both,
        ' and "balance" in the description is checked in each; the result is still just 5.
        matchnow = InStr(symptomis, "gait")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "posture")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "balance")
        End If

        If symptomis = "gait or posture problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "balance")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "gait")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "posture")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' Any symptom containing "head" enters here, including "headache" and "lightheaded". For
        ' "lightheaded", InStr gives 6, so a description mentioning "head" scores 5.
        matchnow = InStr(symptomis, "head")

        If symptomis = "headache/s" Or matchnow > 0 Then
            matchnow = InStr(patternis, "head")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' For example, "worst ever headache" holds "worst ever head" at position 1. The
        ' description must then contain "severe head" or "from hell".
        matchnow = InStr(symptomis, "severe head")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "headache from hell")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "worst ever head")
        End If

        If symptomis = "headache/s - severe" Or matchnow > 0 Then
            matchnow = InStr(patternis, "severe head")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "from hell")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' The triggers are short letter sequences, so they match wherever those letters appear
        ' inside the symptom text.
        matchnow = InStr(symptomis, "hiv")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "aids")
        End If

        If symptomis = "hiv positive" Or matchnow > 0 Then
            matchnow = InStr(patternis, "hiv")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "aids")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If


        ' "sound" and "noise" also enter the sound-sensation block further down, where the
        ' description is checked for the same two words.
        matchnow = InStr(symptomis, "hear")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "deaf")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "tinnitus")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "sound")

        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "noise")
        End If

        If symptomis = "hearing problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "hear")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "deaf")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "attenti" and "concentra" are also concentration triggers, so the same symptom can enter
        ' both blocks.
        matchnow = InStr(symptomis, "learn")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "school")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "attenti")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "concentra")
        End If

        If symptomis = "learning difficulties" Or matchnow > 0 Then
            ' The description is tried for "learn", then "cognition", then "understand", stopping
            ' at the first one found.
            matchnow = InStr(patternis, "learn")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "cognition")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "understand")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' A symptom holding "number" or "calcula" enters here. The description is then tried for
        ' "mathem", "maths" and "calculation".
        matchnow = InStr(symptomis, "math")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "calcula")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "number")
        End If

        If symptomis = "mathematical problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "mathem")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "maths")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "calculation")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' Here the symptom trigger and the description keyword are the same word, "mental".
        matchnow = InStr(symptomis, "mental")

        If symptomis = "mental changes" Or matchnow > 0 Then
            matchnow = InStr(patternis, "mental")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' "recal" covers "recall" and "recalling". "forget" covers "forgetful" and "forgetting".
        matchnow = InStr(symptomis, "memory")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "forget")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "recal")
        End If

        If symptomis = "memory problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "memory")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "forget")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "dementia")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' "walk" and "gait" also trigger the walking block further down. This block, however, only
        ' checks the description for "movement".
        matchnow = InStr(symptomis, "movement")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "walk")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "gait")
        End If

        If symptomis = "movement problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "movement")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' "contract" matches both "contracture" and "contraction". The description may say "cramp"
        ' instead.
        matchnow = InStr(symptomis, "contract")

        If symptomis = "muscle contracture/s" Or matchnow > 0 Then
            matchnow = InStr(patternis, "contract")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "cramp")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If


        ' This block looks up no trigger words; only the exact text "nausea" enters. matchnow
        ' still holds the last block's value, but the condition does not read it. For a longer
        ' symptom like "nausea at night", the final check scores 5 only if the description
        ' contains that whole phrase.
        If symptomis = "nausea" Then
            matchnow = InStr(patternis, "nausea")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' The exact phrases "numbness" and "tingling" already contain the trigger words, so the
        ' equality tests in the next condition accept nothing the triggers miss.
        matchnow = InStr(symptomis, "numb")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "tingling")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "altered sensa")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "unusual sensa")
        End If

        ' "tingl" covers "tingle" and "tingling", and "sensat" covers "sensation".
        If symptomis = "numbness" Or symptomis = "tingling" Or matchnow > 0 Then
            matchnow = InStr(patternis, "numb")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "tingl")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "sensat")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


        End If

        ' Only the exact symptom "pain" enters. Other pain wording can still reach 5 through the
        ' final whole-text check.
        If symptomis = "pain" Then
            matchnow = InStr(patternis, "pain")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' Only the exact symptom "paralysis" enters. The second keyword, "numbness on one side of
        ' body", must appear word for word in the description.
        If symptomis = "paralysis" Then
            matchnow = InStr(patternis, "paralysis")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "numbness on one side of body")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "personal" also covers "personality". "mood" lets a symptom like "mood swings" enter
        ' here as well.
        matchnow = InStr(symptomis, "behav")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "personal")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "mood")
        End If

        ' The description is tried for "personality", then both spellings, "behaviour" and
        ' "behavior", since InStr treats them as different text.
        If symptomis = "personality of behaviour" Or symptomis = "personality of behavior" Or matchnow > 0 Then
            matchnow = InStr(patternis, "personality")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "behaviour")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "behavior")

                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' For example, "epileptic fit" gives InStr = 1 for "epilep". A description holding either
        ' "seizure" or "epilep" then scores 5.
        matchnow = InStr(symptomis, "seizure")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "epilep")
        End If

        If symptomis = "seizure/s" Or matchnow > 0 Then
            matchnow = InStr(patternis, "seizure")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "epilep")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' Only this exact menu phrase enters; any description containing "sleep" then matches.
        If symptomis = "sleep problems or excessive sleep" Then
            matchnow = InStr(patternis, "sleep")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If


        ' Both spellings, "odour" and "odor", are accepted in the symptom. The description is
        ' searched only for "smell".
        matchnow = InStr(symptomis, "smell")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "odour")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "odor")
        End If

        If symptomis = "smell sensations" Or matchnow > 0 Then
            matchnow = InStr(patternis, "smell")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' These are the same two words as the last hearing triggers, so a symptom like "loud
        ' noise" enters both the hearing and the sound blocks.
        matchnow = InStr(symptomis, "sound")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "noise")
        End If

        If symptomis = "sound sensations" Or matchnow > 0 Then
            matchnow = InStr(patternis, "sound")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "noise")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

        End If

        ' "rigid" in the symptom is paired with the phrase "muscle rigid" in the description,
        ' which also matches "muscle rigidity".
        matchnow = InStr(symptomis, "spastic")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "rigid")
        End If

        If symptomis = "spasticity" Or matchnow > 0 Then
            matchnow = InStr(patternis, "spasti")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "muscle rigid")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' The description is tried in the order "speech", "speak", "articu", "voice", and the
        ' first hit sets the result.
        matchnow = InStr(symptomis, "speech")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "speak")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "talk")
        End If

        If symptomis = "speech problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "speech")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "speak")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "articu")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If

            If matchnow = 0 Then
                matchnow = InStr(patternis, "voice")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If
        ' Only this exact symptom enters, and the same two-word phrase must then appear in the
        ' description.
        If symptomis = "sudden onset" Then
            matchnow = InStr(patternis, "sudden onset")

            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' Only the exact symptom "sweating" enters. The description stem "sweat" also accepts
        ' "sweats" or "sweaty".
        If symptomis = "sweating" Then
            matchnow = InStr(patternis, "sweat")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' "gusta" lets a symptom containing "gustatory" enter this block.
        matchnow = InStr(symptomis, "taste")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "gusta")
        End If

        If symptomis = "taste sensations" Or matchnow > 0 Then
            matchnow = InStr(patternis, "taste")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' A symptom holding "tremor" or "trembling" enters directly. The word-start check for
        ' "tic" is tried only if both are absent.
        matchnow = InStr(symptomis, "tremor")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "trembling")
        End If


        If matchnow = 0 Then
            ' "tic" is only matched at the start of a word, so a symptom that merely contains
            ' those letters, such as "spasticity" or "optic", does not enter this block.
            matchnow = InStr(" " & symptomis, " tic")
        End If

        ' The description is tried for "tremor", "shake" and "trembling" in that order.
        If symptomis = "tremors or trembling" Or matchnow > 0 Then
            matchnow = InStr(patternis, "tremor")
            If matchnow > 0 Then

                ResultNow = 5
            End If


            If matchnow = 0 Then

                matchnow = InStr(patternis, "shake")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "trembling")
                If matchnow > 0 Then
                    ResultNow = 5
                End If

            End If
        End If

        ' "blind" also covers "blindness". The description keywords include "eye", which overlaps
        ' the eye block.
        matchnow = InStr(symptomis, "vision")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "visual")
        End If


        If matchnow = 0 Then
            matchnow = InStr(symptomis, "blind")
        End If

        If symptomis = "vision problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "vision")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "visual")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "eye")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "blind")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' Any symptom holding "vomit", such as "vomiting blood", enters, and the description must
        ' contain "vomit".
        matchnow = InStr(symptomis, "vomit")
        If symptomis = "vomiting" Or matchnow > 0 Then
            matchnow = InStr(patternis, "vomit")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' Only the exact menu text enters. The description is tried for "weak", then "strength
        ' foot".
        If symptomis = "weakness - general" Then
            matchnow = InStr(patternis, "weak")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "strength foot")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "weakness - general" also contains "weakness", so that symptom enters this block too and
        ' is further checked for "muscle", "face" and "droop". "limb" lets a symptom like "limb
        ' heaviness" enter.
        matchnow = InStr(symptomis, "weakness")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "limb")
        End If

        ' The exact menu text or any symptom holding the trigger words enters this block. It then
        ' matches on "muscle", "face" or "droop" in the description.
        If symptomis = "weakness - muscle/s" Or matchnow > 0 Then
            matchnow = InStr(patternis, "muscle")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "face")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "droop")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' "drag", "balance" and "gait" are shared with the balance and gait blocks, so one symptom
        ' can enter several of them.
        matchnow = InStr(symptomis, "walk")

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "drag")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "balance")
        End If

        If matchnow = 0 Then
            matchnow = InStr(symptomis, "gait")
        End If

        ' "drag foot" and "drag feet" are separate phrases, since InStr needs the exact words.
        ' "limp" is tried last.
        If symptomis = "walking problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "walk")
            If matchnow > 0 Then
                ResultNow = 5
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "drag foot")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "drag feet")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If


            If matchnow = 0 Then
                matchnow = InStr(patternis, "limp")
                If matchnow > 0 Then
                    ResultNow = 5
                End If
            End If
        End If

        ' Only the phrase "weight gain" or the exact menu text enters. The description is then
        ' searched for "weight" alone.
        matchnow = InStr(symptomis, "weight gain")

        If symptomis = "weight problems" Or matchnow > 0 Then
            matchnow = InStr(patternis, "weight")
            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' Whole-text check: it runs after every topic block. The full lowercased symptom is
        ' searched for inside the description. For example, "dizziness" enters no block, but a
        ' description "episodes of dizziness" gives InStr = 13, and the result becomes 5.
        If i = 0 Then
            matchnow = InStr(patternis, symptomis)

            If matchnow > 0 Then
                ResultNow = 5
            End If
        End If

        ' Assigning to the function name sets the return value. It is 0 unless a block or the
        ' whole-text check found a match, and it is never above 5.
        HighLevelMeasureBrain = ResultNow

    End Function

End Module
