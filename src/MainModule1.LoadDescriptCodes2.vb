Partial Module MainModule1
    ''' <summary>
    ''' Appends the second run of code-to-text entries to the descodes tables. At each index,
    ''' descodes1 holds the code and descodes2 the text it expands to. Every code written here is
    ''' three characters: "^" followed by two letters, digits or symbols such as "[", "*", "$", "@"
    ''' and "{". Codes are not stored in sorted order, and each entry's index is fixed only by how
    ''' many entries come before it.
    ''' </summary>
    Public Sub LoadDescriptCodes2()

        ' ah is not declared in this method, so it is shared state and keeps its final value after
        ' the call. Nothing is cleared first. Entries go to gmaxdescode + 1 onward, and what lies
        ' at or below gmaxdescode stays as it was. For example, with gmaxdescode = 400, "^XI" goes
        ' to 401 and "^F2" to 402 under either spelling.
        ah = gmaxdescode

        ' Setting 0 stores the British spelling and setting 1 the American one, both under the
        ' same code. Each such pair adds exactly one entry when the setting is 0 or 1, so every
        ' later entry lands at the same index under both spellings. With any other value, neither
        ' branch runs: the code is not stored, and every later entry moves down by one index.
        If gusaversion = 0 Then
            ' ah is raised before each write, so the first entry goes one place past gmaxdescode
            ' and the slot at gmaxdescode itself is never touched. Every entry below takes the
            ' same steps: raise ah by one, write the code to descodes1, write the text to
            ' descodes2, and sometimes write 1 to descodes3. Moving a write above its increment
            ' would overwrite the previous entry's slot instead of filling a new one.
            ah = ah + 1
            ' None of the 16 small spelling pairs in this method writes descodes3, and that
            ' includes this one. A code whose text depends on the spelling setting therefore never
            ' changes that table, under either branch.
            descodes1(ah) = "^XI"
            descodes2(ah) = "nappy"
        End If

        ' These are two separate If blocks, not an If/Else, so each value is tested on its own. A
        ' setting of 0 runs only the block above, 1 runs only this one, and a value such as 2 or
        ' -1 runs neither. With 2 and gmaxdescode = 400, "^F2" below lands at 401 rather than 402.
        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^XI"
            descodes2(ah) = "diaper"
        End If

        ah = ah + 1
        descodes1(ah) = "^F2"
        ' "^F2" holds the plural, and "^M9" further down holds the singular "viral infection".
        ' They are independent entries, so rewording one leaves the other as it was.
        descodes2(ah) = "viral infections"
        ' This method only ever writes 1 to descodes3, never 0. Entries that have no descodes3
        ' line leave that slot untouched, so it keeps whatever value was there before the call.
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^G3"
        ' This entry has no descodes3 line. With a setting other than 0 or 1 and gmaxdescode =
        ' 400, "^G3" moves from 403 to 402. If an earlier call with setting 0 or 1 set slot 402 to
        ' 1 for "^F2", that 1 stays and ends up beside "^G3" after this call.
        descodes2(ah) = "The cause is unknown"

        ah = ah + 1
        descodes1(ah) = "^G8"
        descodes2(ah) = "therapy"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^G9"
        descodes2(ah) = "site of cancer"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^GA"
        descodes2(ah) = "contaminated"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^GB"
        descodes2(ah) = "progressive"
        descodes3(ah) = 1

        ah = ah + 1
        ' "^[7" and "^[8" use a square bracket as their second character. It is written into
        ' descodes1 as part of an ordinary string literal, the same as the letters and digits in
        ' other codes.
        descodes1(ah) = "^[7"
        descodes2(ah) = "medical attention"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^[8"
        descodes2(ah) = "suggested by"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^GC"
        descodes2(ah) = "transmitted"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^GD"
        descodes2(ah) = "becoming"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^H3"
        descodes2(ah) = "period"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^H6"
        descodes2(ah) = "lung damage"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^H7"
        ' "^H7" has no descodes3 line. With gmaxdescode = 400 and setting 0 or 1 it is the 14th
        ' entry, at 414, and that slot keeps whatever descodes3 held there before the call.
        descodes2(ah) = "as a consequence"

        ah = ah + 1
        ' Every entry from "^IB" through "^IR" sets descodes3 to 1. With gmaxdescode = 400 and
        ' setting 0 or 1, this run fills indexes 415 to 428, so the flag is written at each of
        ' those 14 slots.
        descodes1(ah) = "^IB"
        descodes2(ah) = "skin"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IE"
        descodes2(ah) = "body fluids"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IF"
        descodes2(ah) = "stomach"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IH"
        descodes2(ah) = "organism"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IJ"
        descodes2(ah) = "throat"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IK"
        descodes2(ah) = "mouth"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IL"
        descodes2(ah) = "vagina"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IO"
        descodes2(ah) = "small intestine"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IP"
        descodes2(ah) = "spinal cord"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IQ"
        descodes2(ah) = "breast"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IS"
        descodes2(ah) = "muscles"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IT"
        descodes2(ah) = "unusual"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^IU"
        descodes2(ah) = "abdomen"
        descodes3(ah) = 1

        ah = ah + 1
        ' "^IR" and "^IS" hold the singular and plural as separate codes, as do "^XK"/"^XN",
        ' "^XL"/"^XP" and "^XM"/"^XO" further down. Each form has to be edited on its own.
        descodes1(ah) = "^IR"
        descodes2(ah) = "muscle"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^J1"
        descodes2(ah) = "difficulty"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^J3"
        descodes2(ah) = "surgical draining"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^J5"
        descodes2(ah) = "is hereditary"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^J7"
        descodes2(ah) = "inflammatory"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^K3"
        descodes2(ah) = "functions"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^K6"
        descodes2(ah) = "sufficient"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^L2"
        descodes2(ah) = "rest"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^L4"
        descodes2(ah) = "surgical removal"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^L6"
        ' The leading and trailing spaces are part of the stored text, as in the other padded
        ' entries further down. The expansion carries its own spacing, so trimming it changes the
        ' stored result.
        descodes2(ah) = " causing "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^L7"
        descodes2(ah) = "infected"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^L8"
        descodes2(ah) = "prefix denoting"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^M4"
        descodes2(ah) = "structures"


        ah = ah + 1
        descodes1(ah) = "^M9"
        descodes2(ah) = "viral infection"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^P1"
        ' A text can be a whole clause, not just one word. "^P1" stores 33 characters, in lower
        ' case and with no final punctuation, and it is written exactly as shown.
        descodes2(ah) = "no treatment is usually necessary"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^N2"
        descodes2(ah) = " not usually "
        descodes3(ah) = 1

        ah = ah + 1
        ' Four codes hold forms of one verb: "^N3" affecting, "^P2" affected, "^$Q" affects and
        ' "^N4" affect. Each form has its own code and its own full text. "^$Q" uses a dollar sign
        ' as its middle character, so the four codes do not share a common prefix.
        descodes1(ah) = "^N3"
        descodes2(ah) = "affecting"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^P2"
        descodes2(ah) = "affected"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$Q"
        descodes2(ah) = "affects"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^N4"
        descodes2(ah) = "affect"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^P3"
        descodes2(ah) = "radiotherapy"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^P5"
        ' The text starts with a capital letter and ends directly after "about", with no trailing
        ' space and no number. Any spacing or value that follows has to come from somewhere other
        ' than this entry.
        descodes2(ah) = "The illness lasts about"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^P7"
        descodes2(ah) = "no cure but some medication is beneficial"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^Q1"
        ' "^Q1" stores "a virus" with its article and sets no descodes3. "^U4" further down stores
        ' "virus" alone and does set descodes3 to 1.
        descodes2(ah) = "a virus"

        ah = ah + 1
        descodes1(ah) = "^Q3"
        descodes2(ah) = "can be fatal"
        descodes3(ah) = 1

        ' Paired with the block that follows it. Only one of the two runs, keeping later indexes
        ' the same under both spellings.
        If gusaversion = 0 Then
            ah = ah + 1
            ' With gmaxdescode = 400 and setting 0 or 1, "^R4" is the 53rd entry and lands at 453.
            ' "^R7" below then lands at 454, under either spelling.
            descodes1(ah) = "^R4"
            descodes2(ah) = "millimetres"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^R4"
            descodes2(ah) = "millimeters"
        End If


        If gusaversion = 0 Then
            ah = ah + 1
            ' The second unit pair in a row. With setting 2, both this pair and the "^R4" pair are
            ' skipped, along with the "^XI" pair earlier. "^R5" below therefore lands at 452
            ' instead of 455 when gmaxdescode = 400.
            descodes1(ah) = "^R7"
            descodes2(ah) = "centimetres"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^R7"
            descodes2(ah) = "centimeters"
        End If

        ah = ah + 1
        descodes1(ah) = "^R5"
        descodes2(ah) = "may follow"

        ah = ah + 1
        descodes1(ah) = "^R8"
        descodes2(ah) = "chemotherapy"

        ah = ah + 1
        descodes1(ah) = "^R9"
        descodes2(ah) = " for the "

        ah = ah + 1
        descodes1(ah) = "^S3"
        descodes2(ah) = "no cure is possible"

        ah = ah + 1
        descodes1(ah) = "^S6"
        descodes2(ah) = " form of "

        ah = ah + 1
        descodes1(ah) = "^S7"
        descodes2(ah) = "may cause"

        ah = ah + 1
        descodes1(ah) = "^SA"
        descodes2(ah) = " a number of "

        ah = ah + 1
        descodes1(ah) = "^T1"
        descodes2(ah) = "prevention by vaccination"

        ah = ah + 1
        descodes1(ah) = "^S4"
        descodes2(ah) = "possible"

        ah = ah + 1
        descodes1(ah) = "^T4"
        descodes2(ah) = "female"

        ah = ah + 1
        descodes1(ah) = "^T5"
        descodes2(ah) = "no specific treatment is available"

        ah = ah + 1
        descodes1(ah) = "^T7"
        ' "^T7" holds "severe injury", "^T6" below holds "severe", and "^X6" later holds "injury".
        ' Each is a complete text under its own code, not one built from the others.
        descodes2(ah) = "severe injury"

        ah = ah + 1
        descodes1(ah) = "^T6"
        descodes2(ah) = "severe"

        If gusaversion = 0 Then
            ah = ah + 1
            ' With gmaxdescode = 400 and setting 0 or 1, "^U5" lands at 468 and "^U3" below at
            ' 469.
            descodes1(ah) = "^U5"
            descodes2(ah) = "fibres"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^U5"
            descodes2(ah) = "fibers"
        End If


        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^U3"
            ' The plural "^U5" is written before the singular "^U3" under both spellings. The
            ' large spelling blocks store two more casings of the same word, "Fibre"/"FIBRE" or
            ' "Fiber"/"FIBER", under "^FN" and "^FO". Each casing has to be changed separately.
            descodes2(ah) = "fibre"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^U3"
            descodes2(ah) = "fiber"
        End If

        ah = ah + 1
        descodes1(ah) = "^U4"
        descodes2(ah) = "virus"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^U6"
        descodes2(ah) = "appears"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^U8"
        descodes2(ah) = "middle-aged to elderly"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^V1"
        descodes2(ah) = "diagnosis"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^V4"
        descodes2(ah) = "women"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^V5"
        descodes2(ah) = "history of"

        ah = ah + 1
        descodes1(ah) = "^V9"
        descodes2(ah) = "attacks"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^W2"
        descodes2(ah) = "because"
        descodes3(ah) = 1

        ah = ah + 1
        ' No entry from "^W4" through "^XH" sets descodes3, and that includes the "^W1" spelling
        ' pair. With gmaxdescode = 400 and setting 0 or 1, the run covers indexes 478 to 493, and
        ' descodes3 at each of them keeps its value from before the call.
        descodes1(ah) = "^W4"
        descodes2(ah) = "adults"

        ah = ah + 1
        descodes1(ah) = "^W5"
        descodes2(ah) = " followed by "

        If gusaversion = 0 Then
            ah = ah + 1
            ' This is the only spelling pair between "^W5" and "^W6". With setting 2, six pairs
            ' have been skipped by this point ("^XI", "^R4", "^R7", "^U5", "^U3" and "^W1"). "^W6"
            ' therefore lands at 475 instead of 481 when gmaxdescode = 400.
            descodes1(ah) = "^W1"
            descodes2(ah) = "hypoglycaemia"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^W1"
            descodes2(ah) = "hypoglycemia"
        End If

        ah = ah + 1
        descodes1(ah) = "^W6"
        descodes2(ah) = "rheumatoid arthritis"

        ah = ah + 1
        descodes1(ah) = "^W7"
        descodes2(ah) = "teenagers"

        ah = ah + 1
        descodes1(ah) = "^W8"
        descodes2(ah) = "membrane"

        ah = ah + 1
        descodes1(ah) = "^X1"
        descodes2(ah) = "pressure"

        ah = ah + 1
        descodes1(ah) = "^X5"
        descodes2(ah) = "arthritis"

        ah = ah + 1
        descodes1(ah) = "^X6"
        descodes2(ah) = "injury"

        ah = ah + 1
        descodes1(ah) = "^X7"
        descodes2(ah) = "infectious"

        ah = ah + 1
        descodes1(ah) = "^X8"
        descodes2(ah) = "heartbeat"

        ah = ah + 1
        descodes1(ah) = "^XB"
        descodes2(ah) = "young adults"

        ah = ah + 1
        descodes1(ah) = "^XD"
        descodes2(ah) = "hygiene"

        ah = ah + 1
        descodes1(ah) = "^XE"
        ' The stored text includes the parentheses and runs to 45 characters. "^XD" just above
        ' stores "hygiene" on its own, as a separate entry.
        descodes2(ah) = "poor hygiene (as in areas of poor sanitation)"

        ah = ah + 1
        descodes1(ah) = "^XG"
        descodes2(ah) = "erythema"

        ah = ah + 1
        descodes1(ah) = "^XH"
        descodes2(ah) = "failure"


        ah = ah + 1
        ' As with "^IS" before "^IR", each of these singular/plural pairs writes the plural first.
        ' With gmaxdescode = 400 and setting 0 or 1, "^XN" sits at 494 and "^XK" at 495.
        descodes1(ah) = "^XN"
        descodes2(ah) = "hormones"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XK"
        descodes2(ah) = "hormone"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XP"
        descodes2(ah) = "organs"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XL"
        descodes2(ah) = "organ"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XO"
        descodes2(ah) = "glands"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XM"
        descodes2(ah) = "gland"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^XQ"
        descodes2(ah) = "contains"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^XT"
        descodes2(ah) = "medical procedure"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^XU"
        descodes2(ah) = "tissue"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^XV"
        descodes2(ah) = "activity"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^IN"
        descodes2(ah) = "used to"
        descodes3(ah) = 1
        ah = ah + 1
        ' Four codes cover "develop": "^E1" may develop, "^V7" can develop, "^Y1" develops and
        ' "^XY" develop. Each is stored in full, so the phrases with "may" and "can" do not reuse
        ' the text of the bare verb.
        descodes1(ah) = "^E1"
        descodes2(ah) = "may develop"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^V7"
        descodes2(ah) = "can develop"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^Y1"
        descodes2(ah) = "develops"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^XY"
        descodes2(ah) = "develop"
        descodes3(ah) = 1


        If gusaversion = 0 Then
            ah = ah + 1
            ' With setting 2, this is the seventh pair skipped. "^Y3" below then lands at 503
            ' instead of 510 when gmaxdescode = 400.
            descodes1(ah) = "^Y2"
            descodes2(ah) = "anaesthetic"
        End If


        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^Y2"
            descodes2(ah) = "anesthetic"
        End If


        ah = ah + 1
        descodes1(ah) = "^Y3"
        descodes2(ah) = "fluid"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^Y4"
        descodes2(ah) = "system"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^Y5"
        descodes2(ah) = "tube"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YQ"
        descodes2(ah) = "includes"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^Y6"
        descodes2(ah) = "include"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^Y7"
        ' "^Y7" is capitalised and has only a trailing space. "^Y8" below is lower case and padded
        ' on both sides. They are two different texts, not two casings of one value.
        descodes2(ah) = "There are "
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^Y8"
        descodes2(ah) = " there are "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YA"
        descodes2(ah) = "This disorder"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YF"
        descodes2(ah) = "food poisoning"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YN"
        descodes2(ah) = "autoimmune disorder"

        ah = ah + 1
        descodes1(ah) = "^YO"
        descodes2(ah) = "around"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YP"
        descodes2(ah) = "information"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YS"
        ' As in the pairs above, the longer form is written first: "^YS" damaged before "^YR"
        ' damage. Both set descodes3 to 1.
        descodes2(ah) = "damaged"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YR"
        descodes2(ah) = "damage"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^YT"
        descodes2(ah) = "cells"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^YX"
        descodes2(ah) = "following"
        descodes3(ah) = 1

        ah = ah + 1
        ' The codes with "*" as their middle character run from here to "^*Y". "^D8" sits among
        ' them, and the "^*S" spelling pair sits near their end. With gmaxdescode = 400 and
        ' setting 0 or 1, this run covers indexes 526 to 548.
        descodes1(ah) = "^*1"
        descodes2(ah) = "diabetes"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*2"
        descodes2(ah) = "associated with"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*4"
        descodes2(ah) = "in people"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*5"
        descodes2(ah) = "It causes"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*6"
        descodes2(ah) = "that causes"
        descodes3(ah) = 1

        ah = ah + 1
        ' Four codes hold forms of "produce": "^*8" produces, "^*9" produced, "^D8" producing and
        ' "^*7" produce. The first three set descodes3 to 1. "^*7" has no descodes3 line, so its
        ' slot keeps its earlier value.
        descodes1(ah) = "^*8"
        descodes2(ah) = "produces"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*9"
        descodes2(ah) = "produced"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^D8"
        descodes2(ah) = "producing"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*7"
        descodes2(ah) = "produce"

        ah = ah + 1
        descodes1(ah) = "^*A"
        descodes2(ah) = "The reason"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*D"
        descodes2(ah) = "production of"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*C"
        descodes2(ah) = "production"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*E"
        descodes2(ah) = "between"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*I"
        descodes2(ah) = "containing"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*J"
        descodes2(ah) = " is that "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*K"
        descodes2(ah) = " from the "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*L"
        descodes2(ah) = "breathing"

        ah = ah + 1
        descodes1(ah) = "^*M"
        descodes2(ah) = "deficiency"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*P"
        descodes2(ah) = "painful"
        descodes3(ah) = 1

        If gusaversion = 0 Then
            ah = ah + 1
            ' With setting 2, this is the eighth pair skipped. "^*T" below then lands at 538
            ' instead of 546 when gmaxdescode = 400.
            descodes1(ah) = "^*S"
            descodes2(ah) = "haemoglobin"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^*S"
            descodes2(ah) = "hemoglobin"
        End If

        ah = ah + 1
        descodes1(ah) = "^*T"
        descodes2(ah) = "staphylococci"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*X"
        descodes2(ah) = "formation"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*Y"
        descodes2(ah) = "bloodstream"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$1"
        descodes2(ah) = "glandular fever"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$2"
        descodes2(ah) = "common cold"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$3"
        descodes2(ah) = "cigarette smoking"

        ah = ah + 1
        descodes1(ah) = "^$4"
        descodes2(ah) = "bronchitis"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$6"
        descodes2(ah) = "head injury"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$7"
        descodes2(ah) = "obesity"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$9"
        descodes2(ah) = " could be "
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^$D"
        descodes2(ah) = "molecules"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$E"
        descodes2(ah) = " known as "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$H"
        descodes2(ah) = "digestive"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$I"
        descodes2(ah) = "enzymes"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$J"
        descodes2(ah) = "enzyme"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^$K"
        ' "^$K" stores "a person" with the article, and "^D3" below stores "person" alone. Both
        ' set descodes3 to 1, and each text is kept whole.
        descodes2(ah) = "a person"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^D3"
        descodes2(ah) = "person"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$M"
        descodes2(ah) = "treatment"
        descodes3(ah) = 1

        If gusaversion = 0 Then
            ah = ah + 1
            ' The full word is stored here. The large blocks also store the fragment "cythaemia"
            ' or "cythemia" under "^ZD". The two codes are written independently, so a spelling
            ' change has to be made in both places.
            descodes1(ah) = "^$O"
            descodes2(ah) = "polycythaemia"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^$O"
            descodes2(ah) = "polycythemia"
        End If


        ah = ah + 1
        descodes1(ah) = "^$S"
        descodes2(ah) = "attacking"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^01"
        descodes2(ah) = " become "
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^$V"
        descodes2(ah) = "responsible"
        descodes3(ah) = 1

        If gusaversion = 0 Then
            ah = ah + 1
            ' Related words "oestriol", "oestron" and "oestradiol" ("estriol", "estron",
            ' "estradiol") sit inside the large blocks under "^VA", "^VB" and "^VC". Their
            ' spelling is chosen by the same setting but in those blocks, not by this If.
            descodes1(ah) = "^$W"
            descodes2(ah) = "oestrogen"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^$W"
            descodes2(ah) = "estrogen"
        End If

        ah = ah + 1
        descodes1(ah) = "^J4"
        ' "^J4" stores "found in" and "^$X" below stores "is found". The two phrases overlap in
        ' wording but are separate entries, and both set descodes3 to 1.
        descodes2(ah) = "found in"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^$X"
        descodes2(ah) = "is found"
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^$Y"
        descodes2(ah) = "membranes"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$Z"
        ' The plural "^$Z" comes before the singular "^X9". Both are padded on both sides and both
        ' set descodes3 to 1.
        descodes2(ah) = " patients "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^X9"
        descodes2(ah) = " patient "
        descodes3(ah) = 1

        If gusaversion = 0 Then
            ah = ah + 1
            ' With setting 2, this pair and the "^@2" pair below bring the skipped total to
            ' twelve. "^@4" then lands at 564 instead of 576 when gmaxdescode = 400.
            descodes1(ah) = "^@1"
            descodes2(ah) = "haemoglobinuria"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^@1"
            descodes2(ah) = "hemoglobinuria"
        End If


        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^@2"
            descodes2(ah) = "haemolysis"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^@2"
            descodes2(ah) = "hemolysis"
        End If

        ah = ah + 1
        descodes1(ah) = "^@4"
        descodes2(ah) = " has been "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^@5"
        descodes2(ah) = "typically"

        ah = ah + 1
        descodes1(ah) = "^@6"
        descodes2(ah) = "should be"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^@7"
        descodes2(ah) = "overweight"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^@8"
        descodes2(ah) = " there is "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^@A"
        descodes2(ah) = "number of"
        descodes3(ah) = 1

        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^Z2"
            ' Overlapping forms of this word are spread over several codes: "^Y2" anaesthetic,
            ' "^{1" anaesthetics, "^{2" anaesthetic, "^ZE" anaesthet and "^FR" Anaest, plus the
            ' American forms of each. Each code holds its own copy, so a spelling change has to be
            ' repeated under every one.
            descodes2(ah) = "anaesthesia"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^Z2"
            descodes2(ah) = "anesthesia"
        End If


        ah = ah + 1
        descodes1(ah) = "^Z5"
        descodes2(ah) = "tuberculosis"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^Z6"
        descodes2(ah) = "have been"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^75"
        descodes2(ah) = " by the "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^$G"
        descodes2(ah) = "can spread"
        descodes3(ah) = 1

        ah = ah + 1
        ' Unlike "^ZP" just below, "^ZN" and "^ZO" have no spelling pair, so they store the same
        ' text under both settings.
        descodes1(ah) = "^ZN"
        descodes2(ah) = "aemadipsa"

        ah = ah + 1
        descodes1(ah) = "^ZO"
        descodes2(ah) = "aemagogus"

        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^ZP"
            descodes2(ah) = "aemophilus"
        End If

        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^ZP"
            descodes2(ah) = "emophilus"
        End If

        ah = ah + 1
        ' With gmaxdescode = 400 and setting 0 or 1, "^UZ" is the 190th entry and lands at 590.
        ' With setting 2, fourteen spelling pairs have been skipped by here, so it lands at 576.
        descodes1(ah) = "^UZ"
        ' Flagged in descodes3 and stored under this code with the same text in both spellings. It
        ' sits immediately before the large spelling blocks.
        descodes2(ah) = "---------------"
        descodes3(ah) = 1

        ' The British block below and the American block after it each add 115 entries, with the
        ' same codes in the same order. As a result, indexes after this point match under both
        ' spellings. Adding, removing or reordering an entry in one block without doing the same
        ' in the other breaks that match. With a setting other than 0 or 1, neither block runs.
        ' Counting the 16 smaller spelling pairs as well, 131 fewer entries are stored (115 + 16),
        ' and maxdescode shrinks by the same amount. No entry in either block sets descodes3.
        If gusaversion = 0 Then
            ah = ah + 1
            ' With gmaxdescode = 400, this first block entry "^{1" lands at 591 and the block's
            ' last entry, "^FO", at 705. The American block fills the same 591 to 705 range. With
            ' setting 2, neither block runs, and "^{J" after the blocks takes 577.
            descodes1(ah) = "^{1"
            descodes2(ah) = "anaesthetics"
            ah = ah + 1
            descodes1(ah) = "^{2"
            descodes2(ah) = "anaesthetic"
            ah = ah + 1
            descodes1(ah) = "^{3"
            descodes2(ah) = "carotenaemia"
            ah = ah + 1
            descodes1(ah) = "^{4"
            descodes2(ah) = "haemophilia"
            ah = ah + 1
            descodes1(ah) = "^{5"
            descodes2(ah) = "haematocrit"
            ah = ah + 1
            descodes1(ah) = "^{6"
            ' "haemolysis" is also stored under "^@2", and "anaesthetic" above under both "^{2"
            ' and "^Y2". Each code keeps its own copy of the text.
            descodes2(ah) = "haemolysis"
            ah = ah + 1
            descodes1(ah) = "^{7"
            descodes2(ah) = "macroglobulinaemia"
            ah = ah + 1
            descodes1(ah) = "^{8"
            descodes2(ah) = "odour"
            ah = ah + 1
            descodes1(ah) = "^{9"
            descodes2(ah) = "uraemia"
            ah = ah + 1
            descodes1(ah) = "^{A"
            ' Forms of "anaemia" appear under several codes: "^{A" anaemic, "^{B" Anaemia, "^ZH"
            ' aemia, "^UL" aemic and "^EU" ANAEMI. Each has its own text, in its own casing.
            descodes2(ah) = "anaemic"
            ah = ah + 1
            descodes1(ah) = "^{B"
            descodes2(ah) = "Anaemia"
            ah = ah + 1
            descodes1(ah) = "^{C"
            descodes2(ah) = "Haematologists"
            ah = ah + 1
            descodes1(ah) = "^{D"
            descodes2(ah) = "antihaemophillic"
            ah = ah + 1
            descodes1(ah) = "^{E"
            descodes2(ah) = "haematoma"
            ah = ah + 1
            descodes1(ah) = "^{F"
            descodes2(ah) = "coeliac"
            ah = ah + 1
            descodes1(ah) = "^{G"
            descodes2(ah) = "ischaemic"
            ah = ah + 1
            descodes1(ah) = "^{H"
            descodes2(ah) = "Gynaecologists"
            ah = ah + 1
            descodes1(ah) = "^{I"
            descodes2(ah) = "titres"
            ah = ah + 1
            ' From here on, many values are word fragments rather than whole words, for example
            ' "phae", "rhoea", "naerobi" and "ravell". Each stored text is exactly the characters
            ' shown, with no added spacing.
            descodes1(ah) = "^XZ"
            descodes2(ah) = "phae"
            ah = ah + 1
            ' Capitalised and upper-case forms have their own codes. For example, "^YZ" holds
            ' "Phae" beside "^XZ" with "phae", and "^S9"/"^ES" hold "HAEMO"/"HAEM". A spelling
            ' change made to one casing does not carry over to the others.
            descodes1(ah) = "^YZ"
            descodes2(ah) = "Phae"
            ah = ah + 1
            descodes1(ah) = "^CZ"
            ' "^CZ" starts with the same two characters as the shared "^CA" to "^CY" run later on.
            ' Only "^CZ" depends on the spelling setting, though; the others are written under
            ' every setting.
            descodes2(ah) = "Haem"
            ah = ah + 1
            descodes1(ah) = "^DZ"
            descodes2(ah) = "haem"
            ah = ah + 1
            descodes1(ah) = "^EZ"
            descodes2(ah) = "rhoea"
            ah = ah + 1
            descodes1(ah) = "^FZ"
            descodes2(ah) = "oesophag"
            ah = ah + 1
            descodes1(ah) = "^GZ"
            descodes2(ah) = "Oesophag"
            ah = ah + 1
            descodes1(ah) = "^HZ"
            descodes2(ah) = "caemia"
            ah = ah + 1
            descodes1(ah) = "^RZ"
            ' Five codes hold forms of this word: "^RZ" foetus, "^RY" foetal, "^EX" FOET, "^EY"
            ' Foetal and "^FA" Foetus. They differ in ending and casing, and each has a matching
            ' American text in the next block.
            descodes2(ah) = "foetus"
            ah = ah + 1
            descodes1(ah) = "^RY"
            descodes2(ah) = "foetal"
            ah = ah + 1
            descodes1(ah) = "^RF"
            descodes2(ah) = "labour"
            ah = ah + 1
            descodes1(ah) = "^TY"
            descodes2(ah) = "Phaeochromocytoma"
            ah = ah + 1
            descodes1(ah) = "^TX"
            descodes2(ah) = "phaeochromocytoma"
            ah = ah + 1
            descodes1(ah) = "^QZ"
            descodes2(ah) = "hypoglycaemic"
            ah = ah + 1
            descodes1(ah) = "^QY"
            descodes2(ah) = "Hypoglycaemic"
            ah = ah + 1
            descodes1(ah) = "^PZ"
            descodes2(ah) = "Caesarian"
            ah = ah + 1
            descodes1(ah) = "^SZ"
            descodes2(ah) = "amenorrhoea"
            ah = ah + 1
            descodes1(ah) = "^ZA"
            descodes2(ah) = "haemorrhag"
            ah = ah + 1
            descodes1(ah) = "^ZB"
            descodes2(ah) = "haemangio"
            ah = ah + 1
            descodes1(ah) = "^ZC"
            descodes2(ah) = "gonorrhoea"
            ah = ah + 1
            descodes1(ah) = "^ZD"
            descodes2(ah) = "cythaemia"
            ah = ah + 1
            descodes1(ah) = "^ZE"
            descodes2(ah) = "anaesthet"
            ah = ah + 1
            descodes1(ah) = "^ZH"
            ' Many texts overlap. For example, "aemia" is the tail of "uraemia" under "^{9" and of
            ' "caemia" under "^HZ", and "^FC" holds it in upper case. Each is stored whole under
            ' its own code.
            descodes2(ah) = "aemia"
            ah = ah + 1
            descodes1(ah) = "^ZI"
            descodes2(ah) = "naerobi"
            ah = ah + 1
            descodes1(ah) = "^ZJ"
            descodes2(ah) = "pirochaete"
            ah = ah + 1
            descodes1(ah) = "^ZL"
            descodes2(ah) = "naerob"
            ah = ah + 1
            descodes1(ah) = "^ZM"
            descodes2(ah) = "ravell"
            ah = ah + 1
            descodes1(ah) = "^ZQ"
            descodes2(ah) = "achypnoea"
            ah = ah + 1
            descodes1(ah) = "^ZR"
            descodes2(ah) = "yspnoea"
            ah = ah + 1
            descodes1(ah) = "^ZX"
            descodes2(ah) = "apnoea"
            ah = ah + 1
            descodes1(ah) = "^ZY"
            descodes2(ah) = "goitre"
            ah = ah + 1
            descodes1(ah) = "^ZZ"
            descodes2(ah) = "favour"
            ah = ah + 1
            descodes1(ah) = "^UA"
            descodes2(ah) = "paraesthes"
            ah = ah + 1
            descodes1(ah) = "^UB"
            descodes2(ah) = "dysaesthe"
            ah = ah + 1
            descodes1(ah) = "^UC"
            descodes2(ah) = "aesthes"
            ah = ah + 1
            descodes1(ah) = "^UD"
            descodes2(ah) = "Diarrhoea"
            ah = ah + 1
            descodes1(ah) = "^UE"
            descodes2(ah) = "Coeliac"
            ah = ah + 1
            descodes1(ah) = "^UF"
            descodes2(ah) = "eborrhoeic"
            ah = ah + 1
            descodes1(ah) = "^UG"
            descodes2(ah) = "Faeces"
            ah = ah + 1
            descodes1(ah) = "^UI"
            descodes2(ah) = "rrhoea"
            ah = ah + 1
            descodes1(ah) = "^UJ"
            descodes2(ah) = "humour"
            ah = ah + 1
            descodes1(ah) = "^UK"
            descodes2(ah) = "doughnut"
            ah = ah + 1
            descodes1(ah) = "^UL"
            descodes2(ah) = "aemic"
            ah = ah + 1
            descodes1(ah) = "^UM"
            descodes2(ah) = "faecal"
            ah = ah + 1
            descodes1(ah) = "^UN"
            descodes2(ah) = "amoeb"
            ah = ah + 1
            descodes1(ah) = "^UO"
            descodes2(ah) = "ynaecolo"
            ah = ah + 1
            descodes1(ah) = "^UP"
            descodes2(ah) = "Amoeb"
            ah = ah + 1
            descodes1(ah) = "^UQ"
            descodes2(ah) = "vapour"
            ah = ah + 1
            descodes1(ah) = "^UR"
            descodes2(ah) = "paedi"
            ah = ah + 1
            descodes1(ah) = "^US"
            ' "oesophag" is also stored under "^FZ". The two codes hold the same text
            ' independently, so editing one leaves the other as it was.
            descodes2(ah) = "oesophag"
            ah = ah + 1
            descodes1(ah) = "^UT"
            descodes2(ah) = "oesoph"
            ah = ah + 1
            descodes1(ah) = "^UU"
            descodes2(ah) = "hoea"
            ah = ah + 1
            ' "vapour" is also stored under "^UQ". The two codes hold the same text independently.
            descodes1(ah) = "^UV"
            descodes2(ah) = "vapour"
            ah = ah + 1
            descodes1(ah) = "^UW"
            descodes2(ah) = "harbour"
            ah = ah + 1
            descodes1(ah) = "^VA"
            ' These three hormone names are whole words, while "^VD" below holds the fragment
            ' "hoeic". All of them sit inside the block and are written only when the setting is
            ' 0.
            descodes2(ah) = "oestriol"
            ah = ah + 1
            descodes1(ah) = "^VB"
            descodes2(ah) = "oestron"
            ah = ah + 1
            descodes1(ah) = "^VC"
            descodes2(ah) = "oestradiol"
            ah = ah + 1
            descodes1(ah) = "^VD"
            descodes2(ah) = "hoeic"
            ah = ah + 1
            descodes1(ah) = "^VE"
            descodes2(ah) = "hyphaema"

            ah = ah + 1
            descodes1(ah) = "^AJ"
            descodes2(ah) = "Tumour"

            ah = ah + 1
            descodes1(ah) = "^AK"
            ' Four codes cover "aetiology": the full word and the stem, each in lower case and
            ' capitalised. They are "^AK", "^AL", "^AN" and "^AO", and each is stored separately.
            descodes2(ah) = "aetiology"

            ah = ah + 1
            descodes1(ah) = "^AL"
            descodes2(ah) = "Aetiology"

            ah = ah + 1
            descodes1(ah) = "^AM"
            descodes2(ah) = "Apnoea"

            ah = ah + 1
            descodes1(ah) = "^AN"
            descodes2(ah) = "aetiolog"

            ah = ah + 1
            descodes1(ah) = "^AO"
            descodes2(ah) = "Aetiolog"


            ah = ah + 1
            descodes1(ah) = "^AQ"
            descodes2(ah) = "Paedi"

            ah = ah + 1
            descodes1(ah) = "^AR"
            descodes2(ah) = "Paraest"


            ah = ah + 1
            descodes1(ah) = "^AX"
            descodes2(ah) = "Labour"


            ah = ah + 1
            descodes1(ah) = "^AY"
            descodes2(ah) = "Colour"


            ah = ah + 1
            descodes1(ah) = "^BD"
            descodes2(ah) = "calibre"

            ah = ah + 1
            descodes1(ah) = "^BE"
            descodes2(ah) = "apnoeic"

            ah = ah + 1
            descodes1(ah) = "^BF"
            descodes2(ah) = "Behaviour"


            ah = ah + 1
            descodes1(ah) = "^BG"
            descodes2(ah) = "Oedema"


            ah = ah + 1
            descodes1(ah) = "^BH"
            descodes2(ah) = "Caesarean"


            ah = ah + 1
            descodes1(ah) = "^BI"
            descodes2(ah) = "Ischaemi"


            ah = ah + 1
            descodes1(ah) = "^BJ"
            ' These two entries store full sentences, including the closing full stop. They differ
            ' between the blocks only in the "s"/"z" spelling.
            descodes2(ah) = "Hospitalisation may be required."


            ah = ah + 1
            descodes1(ah) = "^BK"
            descodes2(ah) = "Hospitalisation is required."


            ah = ah + 1
            descodes1(ah) = "^S9"
            ' From "^S9" to "^FO", most texts are in upper case. Some in this stretch are
            ' capitalised or lower case, such as "^EY" Foetal, "^FD" pnoea and "^FN" Fibre.
            descodes2(ah) = "HAEMO"


            ah = ah + 1
            descodes1(ah) = "^ES"
            descodes2(ah) = "HAEM"


            ah = ah + 1
            descodes1(ah) = "^ET"
            descodes2(ah) = "OESO"


            ah = ah + 1
            descodes1(ah) = "^EU"
            descodes2(ah) = "ANAEMI"


            ah = ah + 1
            descodes1(ah) = "^EV"
            descodes2(ah) = "PAEDIAT"


            ah = ah + 1
            descodes1(ah) = "^EW"
            descodes2(ah) = "HOEA"


            ah = ah + 1
            descodes1(ah) = "^EX"
            descodes2(ah) = "FOET"


            ah = ah + 1
            descodes1(ah) = "^EY"
            descodes2(ah) = "Foetal"


            ah = ah + 1
            descodes1(ah) = "^FA"
            descodes2(ah) = "Foetus"


            ah = ah + 1
            descodes1(ah) = "^FB"
            descodes2(ah) = "TUMOUR"


            ah = ah + 1
            descodes1(ah) = "^FC"
            descodes2(ah) = "AEMIA"


            ah = ah + 1
            descodes1(ah) = "^FD"
            ' Forms of "pnoea" are spread across "^ZQ", "^ZR", "^ZX", "^AM", "^BE", "^FD" and
            ' "^FE", in varying casings and with varying prefixes. Each is stored on its own.
            descodes2(ah) = "pnoea"

            ah = ah + 1
            descodes1(ah) = "^FE"
            descodes2(ah) = "PNOEA"


            ah = ah + 1
            descodes1(ah) = "^FI"
            descodes2(ah) = "COLOUR"


            ah = ah + 1
            descodes1(ah) = "^FJ"
            descodes2(ah) = "FAECES"


            ah = ah + 1
            descodes1(ah) = "^FK"
            descodes2(ah) = "ANAEROB"


            ah = ah + 1
            descodes1(ah) = "^FL"
            descodes2(ah) = "DIARRHOEA"


            ah = ah + 1
            descodes1(ah) = "^FM"
            descodes2(ah) = "BEHAVIOUR"


            ah = ah + 1
            descodes1(ah) = "^FN"
            descodes2(ah) = "Fibre"


            ah = ah + 1
            descodes1(ah) = "^FO"
            ' "^FO" is the 115th and last entry of this block, at 705 when gmaxdescode = 400.
            descodes2(ah) = "FIBRE"
        End If

        If gusaversion = 1 Then
            ' American counterpart of the British block above: the same 115 codes in the same
            ' order, with American spellings. Keep both blocks in step when changing either one.
            ah = ah + 1
            descodes1(ah) = "^{1"
            descodes2(ah) = "anesthetics"
            ah = ah + 1
            descodes1(ah) = "^{2"
            descodes2(ah) = "anesthetic"
            ah = ah + 1
            descodes1(ah) = "^{3"
            descodes2(ah) = "carotenemia"
            ah = ah + 1
            descodes1(ah) = "^{4"
            descodes2(ah) = "hemophilia"
            ah = ah + 1
            descodes1(ah) = "^{5"
            descodes2(ah) = "hematocrit"
            ah = ah + 1
            descodes1(ah) = "^{6"
            descodes2(ah) = "hemolysis"
            ah = ah + 1
            descodes1(ah) = "^{7"
            descodes2(ah) = "macroglobulinemia"
            ah = ah + 1
            descodes1(ah) = "^{8"
            descodes2(ah) = "odor"
            ah = ah + 1
            descodes1(ah) = "^{9"
            descodes2(ah) = "uremia"
            ah = ah + 1
            descodes1(ah) = "^{A"
            descodes2(ah) = "anemic"
            ah = ah + 1
            descodes1(ah) = "^{B"
            descodes2(ah) = "Anemia"
            ah = ah + 1
            descodes1(ah) = "^{C"
            descodes2(ah) = "Hematologists"
            ah = ah + 1
            descodes1(ah) = "^{D"
            descodes2(ah) = "antihemophillic"
            ah = ah + 1
            descodes1(ah) = "^{E"
            descodes2(ah) = "hematoma"
            ah = ah + 1
            descodes1(ah) = "^{F"
            descodes2(ah) = "celiac"
            ah = ah + 1
            descodes1(ah) = "^{G"
            descodes2(ah) = "ischemic"
            ah = ah + 1
            descodes1(ah) = "^{H"
            descodes2(ah) = "Gynecologists"
            ah = ah + 1
            descodes1(ah) = "^{I"
            descodes2(ah) = "titers"
            ah = ah + 1
            descodes1(ah) = "^XZ"
            ' For the same code, the American text is often shorter than the British one. Here
            ' "phe" has three characters where the British block stores "phae" with four.
            descodes2(ah) = "phe"
            ah = ah + 1
            descodes1(ah) = "^YZ"
            descodes2(ah) = "Phe"
            ah = ah + 1
            descodes1(ah) = "^CZ"
            descodes2(ah) = "Hem"
            ah = ah + 1
            descodes1(ah) = "^DZ"
            descodes2(ah) = "hem"
            ah = ah + 1
            descodes1(ah) = "^EZ"
            descodes2(ah) = "rhea"
            ah = ah + 1
            descodes1(ah) = "^FZ"
            descodes2(ah) = "esophag"
            ah = ah + 1
            descodes1(ah) = "^GZ"
            descodes2(ah) = "Esophag"
            ah = ah + 1
            descodes1(ah) = "^HZ"
            descodes2(ah) = "cemia"
            ah = ah + 1
            descodes1(ah) = "^RZ"
            descodes2(ah) = "fetus"
            ah = ah + 1
            descodes1(ah) = "^RY"
            descodes2(ah) = "fetal"
            ah = ah + 1
            descodes1(ah) = "^RF"
            descodes2(ah) = "labor"
            ah = ah + 1
            descodes1(ah) = "^TY"
            descodes2(ah) = "Pheochromocytoma"
            ah = ah + 1
            descodes1(ah) = "^TX"
            descodes2(ah) = "pheochromocytoma"
            ah = ah + 1
            descodes1(ah) = "^QZ"
            descodes2(ah) = "hypoglycemic"
            ah = ah + 1
            descodes1(ah) = "^QY"
            descodes2(ah) = "Hypoglycemic"
            ah = ah + 1
            descodes1(ah) = "^PZ"
            descodes2(ah) = "Cesarian"
            ah = ah + 1
            descodes1(ah) = "^SZ"
            descodes2(ah) = "amenorrhea"
            ah = ah + 1
            descodes1(ah) = "^ZA"
            descodes2(ah) = "hemorrhag"
            ah = ah + 1
            descodes1(ah) = "^ZB"
            descodes2(ah) = "hemangio"
            ah = ah + 1
            descodes1(ah) = "^ZC"
            descodes2(ah) = "gonorrhea"
            ah = ah + 1
            descodes1(ah) = "^ZD"
            descodes2(ah) = "cythemia"
            ah = ah + 1
            descodes1(ah) = "^ZE"
            descodes2(ah) = "anesthet"
            ah = ah + 1
            descodes1(ah) = "^ZH"
            descodes2(ah) = "emia"
            ah = ah + 1
            descodes1(ah) = "^ZI"
            descodes2(ah) = "nerobi"
            ah = ah + 1
            descodes1(ah) = "^ZJ"
            descodes2(ah) = "pirochete"
            ah = ah + 1
            descodes1(ah) = "^ZL"
            descodes2(ah) = "nerob"
            ah = ah + 1
            descodes1(ah) = "^ZM"
            descodes2(ah) = "ravel"
            ah = ah + 1
            descodes1(ah) = "^ZQ"
            descodes2(ah) = "achypnea"
            ah = ah + 1
            descodes1(ah) = "^ZR"
            descodes2(ah) = "yspnea"
            ah = ah + 1
            descodes1(ah) = "^ZX"
            descodes2(ah) = "apnea"
            ah = ah + 1
            descodes1(ah) = "^ZY"
            descodes2(ah) = "goiter"
            ah = ah + 1
            descodes1(ah) = "^ZZ"
            descodes2(ah) = "favor"
            ah = ah + 1
            descodes1(ah) = "^UA"
            descodes2(ah) = "paresthes"
            ah = ah + 1
            descodes1(ah) = "^UB"
            descodes2(ah) = "dysesthe"
            ah = ah + 1
            descodes1(ah) = "^UC"
            descodes2(ah) = "esthes"
            ah = ah + 1
            descodes1(ah) = "^UD"
            descodes2(ah) = "Diarrhea"
            ah = ah + 1
            descodes1(ah) = "^UE"
            descodes2(ah) = "Celiac"
            ah = ah + 1
            descodes1(ah) = "^UF"
            descodes2(ah) = "eborrheic"
            ah = ah + 1
            descodes1(ah) = "^UG"
            descodes2(ah) = "Feces"
            ah = ah + 1
            descodes1(ah) = "^UI"
            descodes2(ah) = "rrhea"
            ah = ah + 1
            descodes1(ah) = "^UJ"
            descodes2(ah) = "humor"
            ah = ah + 1
            descodes1(ah) = "^UK"
            ' "donut" is three characters shorter than the British "doughnut". The two blocks keep
            ' the same codes and order but not the same text lengths, so the length of a code's
            ' text can differ between settings.
            descodes2(ah) = "donut"
            ah = ah + 1
            descodes1(ah) = "^UL"
            descodes2(ah) = "emic"
            ah = ah + 1
            descodes1(ah) = "^UM"
            descodes2(ah) = "fecal"
            ah = ah + 1
            descodes1(ah) = "^UN"
            descodes2(ah) = "ameb"
            ah = ah + 1
            descodes1(ah) = "^UO"
            descodes2(ah) = "ynecolo"
            ah = ah + 1
            descodes1(ah) = "^UP"
            descodes2(ah) = "Ameb"
            ah = ah + 1
            descodes1(ah) = "^UQ"
            descodes2(ah) = "vapor"
            ah = ah + 1
            descodes1(ah) = "^UR"
            descodes2(ah) = "pedi"
            ah = ah + 1
            descodes1(ah) = "^US"
            descodes2(ah) = "esophag"
            ah = ah + 1
            descodes1(ah) = "^UT"
            descodes2(ah) = "esoph"
            ah = ah + 1
            descodes1(ah) = "^UU"
            descodes2(ah) = "hea"
            ah = ah + 1
            descodes1(ah) = "^UV"
            descodes2(ah) = "vapor"
            ah = ah + 1
            descodes1(ah) = "^UW"
            descodes2(ah) = "harbor"
            ah = ah + 1
            descodes1(ah) = "^VA"
            descodes2(ah) = "estriol"
            ah = ah + 1
            descodes1(ah) = "^VB"
            descodes2(ah) = "estron"
            ah = ah + 1
            descodes1(ah) = "^VC"
            descodes2(ah) = "estradiol"
            ah = ah + 1
            descodes1(ah) = "^VD"
            descodes2(ah) = "heic"
            ah = ah + 1
            descodes1(ah) = "^VE"
            descodes2(ah) = "hyphema"
            ah = ah + 1
            descodes1(ah) = "^AJ"
            descodes2(ah) = "Tumor"
            ah = ah + 1
            descodes1(ah) = "^AK"
            descodes2(ah) = "etiology"
            ah = ah + 1
            descodes1(ah) = "^AL"
            descodes2(ah) = "Etiology"
            ah = ah + 1
            descodes1(ah) = "^AM"
            descodes2(ah) = "Apnea"
            ah = ah + 1
            descodes1(ah) = "^AN"
            descodes2(ah) = "etiolog"
            ah = ah + 1
            descodes1(ah) = "^AO"
            descodes2(ah) = "Etiolog"
            ah = ah + 1
            descodes1(ah) = "^AQ"
            descodes2(ah) = "Pedi"
            ah = ah + 1
            descodes1(ah) = "^AR"
            descodes2(ah) = "Parest"
            ah = ah + 1
            descodes1(ah) = "^AX"
            descodes2(ah) = "Labor"
            ah = ah + 1
            descodes1(ah) = "^AY"
            descodes2(ah) = "Color"
            ah = ah + 1
            descodes1(ah) = "^BD"
            descodes2(ah) = "caliber"
            ah = ah + 1
            descodes1(ah) = "^BE"
            descodes2(ah) = "apneic"
            ah = ah + 1
            descodes1(ah) = "^BF"
            descodes2(ah) = "Behavior"
            ah = ah + 1
            descodes1(ah) = "^BG"
            descodes2(ah) = "Edema"
            ah = ah + 1
            descodes1(ah) = "^BH"
            descodes2(ah) = "Cesarean"
            ah = ah + 1
            descodes1(ah) = "^BI"
            descodes2(ah) = "Ischemi"
            ah = ah + 1
            descodes1(ah) = "^BJ"
            descodes2(ah) = "Hospitalization may be required."
            ah = ah + 1
            descodes1(ah) = "^BK"
            descodes2(ah) = "Hospitalization is required."
            ah = ah + 1
            descodes1(ah) = "^S9"
            descodes2(ah) = "HEMO"
            ah = ah + 1
            descodes1(ah) = "^ES"
            descodes2(ah) = "HEM"
            ah = ah + 1
            descodes1(ah) = "^ET"
            descodes2(ah) = "ESO"
            ah = ah + 1
            descodes1(ah) = "^EU"
            descodes2(ah) = "ANEMI"
            ah = ah + 1
            descodes1(ah) = "^EV"
            descodes2(ah) = "PEDIAT"
            ah = ah + 1
            descodes1(ah) = "^EW"
            descodes2(ah) = "HEA"
            ah = ah + 1
            descodes1(ah) = "^EX"
            descodes2(ah) = "FET"
            ah = ah + 1
            descodes1(ah) = "^EY"
            descodes2(ah) = "Fetal"
            ah = ah + 1
            descodes1(ah) = "^FA"
            descodes2(ah) = "Fetus"
            ah = ah + 1
            descodes1(ah) = "^FB"
            descodes2(ah) = "TUMOR"
            ah = ah + 1
            descodes1(ah) = "^FC"
            descodes2(ah) = "EMIA"
            ah = ah + 1
            descodes1(ah) = "^FD"
            descodes2(ah) = "pnea"
            ah = ah + 1
            descodes1(ah) = "^FE"
            descodes2(ah) = "PNEA"
            ah = ah + 1
            descodes1(ah) = "^FI"
            descodes2(ah) = "COLOR"
            ah = ah + 1
            descodes1(ah) = "^FJ"
            descodes2(ah) = "FECES"
            ah = ah + 1
            descodes1(ah) = "^FK"
            descodes2(ah) = "ANEROB"
            ah = ah + 1
            descodes1(ah) = "^FL"
            descodes2(ah) = "DIARRHEA"
            ah = ah + 1
            descodes1(ah) = "^FM"
            descodes2(ah) = "BEHAVIOR"
            ah = ah + 1
            descodes1(ah) = "^FN"
            descodes2(ah) = "Fiber"
            ah = ah + 1
            descodes1(ah) = "^FO"
            ' "^FO" is also the 115th entry here, so it lands at 705 when gmaxdescode = 400, the
            ' same index it takes in the British block.
            descodes2(ah) = "FIBER"
        End If

        ' Entries from here to the spelling pairs near the end are the same under both settings.
        ' Their indexes are 115 higher than they would be without the block above, as long as the
        ' setting is 0 or 1.
        ah = ah + 1
        ' With gmaxdescode = 400, "^{J" lands at 706 under setting 0 or 1, and at 577 under any
        ' other setting.
        descodes1(ah) = "^{J"
        descodes2(ah) = " association with "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{K"
        descodes2(ah) = " the usual "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{L"
        descodes2(ah) = " pregnancy "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{M"
        ' "^{M" stores the stem "metaboli" with no ending, while "^{W" below stores the full word
        ' "metabolism". Both set descodes3 to 1.
        descodes2(ah) = "metaboli"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{N"
        descodes2(ah) = "characteristic"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{O"
        descodes2(ah) = "echocardiography"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{P"
        descodes2(ah) = " may also be "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{Q"
        descodes2(ah) = "symptomatic"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^{R"
        descodes2(ah) = "parasite"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{S"
        descodes2(ah) = "especially"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{V"
        descodes2(ah) = "internal"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{W"
        descodes2(ah) = "metabolism"
        descodes3(ah) = 1

        ah = ah + 1
        ' The code "^18" uses two digits and sits between "^{W" and "^{X". It holds the full word
        ' "examination", while "^{X" below holds only the stem "examin".
        descodes1(ah) = "^18"
        descodes2(ah) = "examination"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^{X"
        descodes2(ah) = "examin"
        descodes3(ah) = 1

        ' The leading space is stored without a trailing one, so this text carries spacing on one
        ' side only.
        ah = ah + 1
        descodes1(ah) = "^{Y"
        descodes2(ah) = " different"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^{Z"
        descodes2(ah) = " several "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^*Q"
        descodes2(ah) = "recurrent infection"
        descodes3(ah) = 1

        ah = ah + 1
        ' Word fragment stored without a spelling pair, so it is the same under both settings, and
        ' no descodes3 value is set.
        descodes1(ah) = "^*R"
        descodes2(ah) = "noeic"


        ah = ah + 1
        descodes1(ah) = "^07"
        ' "^07" and "^13" store stems with no ending, "involv" and "importan". Both set descodes3
        ' to 1.
        descodes2(ah) = "involv"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^13"
        descodes2(ah) = "importan"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^14"
        descodes2(ah) = "risk factor"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^15"
        descodes2(ah) = "lesion"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^AT"
        descodes2(ah) = "is necessary"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^AU"
        descodes2(ah) = "over-the-counter"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^AV"
        descodes2(ah) = " most likely cause "
        descodes3(ah) = 1

        ah = ah + 1
        ' This entry is not switched by the spelling setting and sets no descodes3 value.
        descodes1(ah) = "^AW"
        descodes2(ah) = " United States"

        ah = ah + 1
        descodes1(ah) = "^AZ"
        descodes2(ah) = "Disease"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^BA"
        descodes2(ah) = "approximately"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^BB"
        descodes2(ah) = "frequently"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^BC"
        ' No entry from "^BC" through "^CD" sets descodes3. With gmaxdescode = 400 and setting 0
        ' or 1, these six entries sit at 735 to 740, and each keeps its earlier descodes3 value.
        descodes2(ah) = "family history"

        ah = ah + 1
        descodes1(ah) = "^BP"
        descodes2(ah) = "Can be an emergency"


        ah = ah + 1
        descodes1(ah) = "^CA"
        descodes2(ah) = "syndrome"


        ah = ah + 1
        descodes1(ah) = "^CB"
        descodes2(ah) = "SYNDROME"

        ah = ah + 1
        descodes1(ah) = "^CC"
        descodes2(ah) = "CHRONIC"


        ah = ah + 1
        descodes1(ah) = "^CD"
        descodes2(ah) = "BREAST"

        ah = ah + 1
        descodes1(ah) = "^CE"
        ' "^CE" through "^CI" hold five short words, each with a space on both sides. All five set
        ' descodes3 to 1 and sit at 741 to 745 when gmaxdescode = 400 and the setting is 0 or 1.
        descodes2(ah) = " is "
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^CF"
        descodes2(ah) = " of "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CG"
        descodes2(ah) = " the "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CH"
        descodes2(ah) = " are "
        descodes3(ah) = 1
        ah = ah + 1
        descodes1(ah) = "^CI"
        descodes2(ah) = " and "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CJ"
        ' "^CJ" and "^CK" are padded on both sides but set no descodes3 value.
        descodes2(ah) = " abscess "

        ah = ah + 1
        descodes1(ah) = "^CK"
        descodes2(ah) = " abdominal "

        ah = ah + 1
        descodes1(ah) = "^CL"
        descodes2(ah) = "Another description"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CM"
        descodes2(ah) = "clinical feature"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CN"
        descodes2(ah) = "clinical"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CO"
        descodes2(ah) = "process"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CP"
        descodes2(ah) = " childhood"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CQ"
        ' "^CQ" stores " dermatitis" with a leading space, and "^CS" below stores "dermatitis"
        ' without one. Both are separate entries, and both set descodes3 to 1.
        descodes2(ah) = " dermatitis"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CR"
        descodes2(ah) = "poorly understood"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CS"
        descodes2(ah) = "dermatitis"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CT"
        descodes2(ah) = "decade"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CU"
        descodes2(ah) = "before"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CV"
        descodes2(ah) = "obstruction"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CW"
        descodes2(ah) = " pulmonary "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^CX"
        descodes2(ah) = "persistent"
        descodes3(ah) = 1


        ah = ah + 1
        descodes1(ah) = "^CY"
        descodes2(ah) = " movement "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EA"
        ' "^EA" stores the capitalised "Treatment" with no descodes3 line. "^$M" earlier stores
        ' the lower-case "treatment" and sets descodes3 to 1.
        descodes2(ah) = "Treatment"


        ah = ah + 1
        descodes1(ah) = "^EB"
        ' This entry and "^EF" below end with a space but have none at the front. The stored text
        ' keeps that one-sided spacing.
        descodes2(ah) = "not in "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EC"
        descodes2(ah) = "administer"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^ED"
        descodes2(ah) = "manifest"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EE"
        descodes2(ah) = "indication"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EF"
        descodes2(ah) = "care in "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EG"
        ' The text is stored exactly as written, including the ampersand and the trailing space,
        ' and no descodes3 value is set for it.
        descodes2(ah) = "&Title "

        ah = ah + 1
        descodes1(ah) = "^EH"
        descodes2(ah) = "eaction"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EI"
        ' "^EI" stores "functio" without a final letter, and "^EH" above stores "eaction". "^K3"
        ' earlier holds the full word "functions" as a separate entry.
        descodes2(ah) = "functio"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EJ"
        descodes2(ah) = "result"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EK"
        descodes2(ah) = "adrenal"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EL"
        descodes2(ah) = "thyroid"
        descodes3(ah) = 1

        ah = ah + 1
        ' "^EM" and "^EN" store word endings followed by " of ", not whole words.
        descodes1(ah) = "^EM"
        descodes2(ah) = "tion of "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EN"
        descodes2(ah) = "ence of "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EP"
        descodes2(ah) = " nerve "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^EQ"
        descodes2(ah) = "similar"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^ER"
        ' "^ER" stores " pregnan" with a leading space and no ending. "^{L" earlier stores "
        ' pregnancy " padded on both sides.
        descodes2(ah) = " pregnan"
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^FF"
        descodes2(ah) = " normal "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^FG"
        descodes2(ah) = " cranial "
        descodes3(ah) = 1

        ah = ah + 1
        descodes1(ah) = "^FH"
        ' With setting 0 or 1, this method writes 383 entries. "^FH" is the 381st, at 781 when
        ' gmaxdescode = 400, and the two pairs below bring maxdescode to 783. With any other
        ' setting, 252 entries are written, and "^FH" is the last of them, at 652.
        descodes2(ah) = "Case Study"


        ' The last two spelling pairs follow the same one-of-two rule. They come just before
        ' maxdescode is recorded, so with a setting other than 0 or 1 they also lower maxdescode.
        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^FR"
            ' "^FR" holds a capitalised stem, while "^FS" below holds a lower-case one. "^FS"
            ' overlaps "^ZL" ("naerob") and "^FK" ("ANAEROB"), but each is stored as its own
            ' entry.
            descodes2(ah) = "Anaest"
        End If


        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^FR"
            descodes2(ah) = "Anest"
        End If


        If gusaversion = 0 Then
            ah = ah + 1
            descodes1(ah) = "^FS"
            descodes2(ah) = "anaerob"
        End If


        If gusaversion = 1 Then
            ah = ah + 1
            descodes1(ah) = "^FS"
            descodes2(ah) = "anerob"
        End If

        ' maxdescode is taken before the empty slot below is written, so it is the index of the
        ' last real entry and the empty slot is not counted. For example, if the last entry
        ' ("^FS") lands at 731, maxdescode becomes 731 and the empty slot is 732. The value comes
        ' from ah alone, so it depends on both gmaxdescode and how many conditional entries ran.
        maxdescode = ah


        ' Writes empty strings to the slot just past the last entry, replacing whatever descodes1
        ' and descodes2 held there. descodes3 at that index is not written. Because of this slot,
        ' every table needs room up to index maxdescode + 1, not just maxdescode. ah is left at
        ' maxdescode + 1 when the method returns.
        ah = ah + 1
        ' With gmaxdescode = 400 this slot is 784 under setting 0 or 1, and 653 under any other
        ' setting. In the second case, indexes 654 to 784 are not written at all by this call.
        descodes1(ah) = ""
        descodes2(ah) = ""

    End Sub

End Module
