Partial Module MainModule1


    ''' <summary>
    ''' Fills three parallel arrays, one slot per symptom entry: codearray holds the description,
    ''' codearray2 the lookup code and codearray3 the optional comma-separated tags. Slot 0 is never
    ''' written and the first entry lands in slot 1. Each array must be dimensioned to at least the
    ''' final count, or the first write past its upper bound raises an IndexOutOfRangeException.
    ''' gusaversion must be set before the call, because it picks which spelling of each paired
    ''' description is loaded.
    ''' </summary>
    Public Sub loadcodes_1()
        ' Index of the most recently filled slot. After the last entry it also equals the number
        ' of entries loaded.
        Dim gcodecntx As Int32

        ' Starting from zero makes a repeated call overwrite slots from 1 upward rather than
        ' appending after the previous load.
        gcodecntx = 0

        ' Every entry increments first and then writes at the new index. A new entry must keep
        ' this order: writing before the increment would overwrite the previous entry's slot, and
        ' a missing increment would let two descriptions share one slot.
        gcodecntx = gcodecntx + 1
        ' Position in the arrays depends only on the order of these blocks. Inserting or removing
        ' an entry moves every later entry up or down by one slot.
        codearray(gcodecntx) = "abdominal pain or tenderness"
        ' The code is written at the same index as the description, before the tag and before the
        ' next increment, so all three arrays describe slot 1 together. Nothing here pads, trims
        ' or changes the case of a code, so the stored value is exactly the three-character
        ' literal, and any comparison against it has to use the same characters in the same case.
        codearray2(gcodecntx) = "0E7"
        ' Tags are comma-separated with no spaces, and an entry can carry several. The tag must be
        ' written before the next increment, while gcodecntx still points at this entry. This
        ' routine never clears codearray3, so an entry with no tag line keeps whatever that slot
        ' held before the call.
        codearray3(gcodecntx) = "AB,GA"

        '  abdominal pain or tenderness gastrointestinal system
        gcodecntx = gcodecntx + 1
        ' Same description and same code as the entry before, yet it occupies its own slot, so
        ' both are counted in gsavecodesx. A scan of the arrays meets this text and code twice.
        codearray(gcodecntx) = "abdominal pain or tenderness"
        ' Slot 2 has no tag line, so it does not pick up "AB,GA" from slot 1. A slot's tag comes
        ' only from a write at its own index. After a first call on fresh arrays, slot 2's tag is
        ' whatever an empty String element holds, and on later calls it is whatever an earlier
        ' load left there.
        codearray2(gcodecntx) = "0E7"

        '  abdominal pain or tenderness gastrointestinal system
        gcodecntx = gcodecntx + 1
        ' Same description again, this time with a different code. A search by description text
        ' can therefore return more than one code.
        codearray(gcodecntx) = "abdominal pain or tenderness"
        ' This is the third slot in a row with the same text. A scan that stops at its first
        ' description match finds slot 1 and code "0E7". Reaching "0XE" in slot 3 means the scan
        ' has to go on past the first hit, because slot order alone picks which code comes back
        ' first.
        codearray2(gcodecntx) = "0XE"

        ' Slot 4. Up to the first spelling pair below, every slot number is the same for every
        ' value of gusaversion, because only the If blocks can make the count differ between
        ' calls. Slots 1 through 7 are therefore fixed positions.
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain during or after eating"
        codearray2(gcodecntx) = "0K8"

        gcodecntx = gcodecntx + 1
        ' The slash in "discomfort/indigestion" is ordinary text inside one description. Nothing
        ' here splits on it, so the two words share one slot and one code, "0G3", and only a
        ' search that looks inside the string finds either word on its own.
        codearray(gcodecntx) = "abdominal discomfort/indigestion"
        codearray2(gcodecntx) = "0G3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal cramps"
        codearray2(gcodecntx) = "0W7"

        gcodecntx = gcodecntx + 1
        ' Slot 7 is the last slot whose position no gusaversion value can change. Every slot from
        ' the next pair onward sits where it does only because that pair added, or did not add, a
        ' slot.
        codearray(gcodecntx) = "intermittent abdominal pain"
        ' Codes are plain three-character literals. Characters such as ] \ | ( and ` carry no
        ' special meaning inside a Visual Basic string; only a double quote would need doubling.
        codearray2(gcodecntx) = "0]Y"

        ' Exactly one branch of each spelling pair runs when gusaversion is 0 or 1, and each pair
        ' adds one slot either way. For any other value neither branch runs, and every later entry
        ' moves down one slot for each pair skipped. For example, "abdominal pain in upper right
        ' quadrant" lands in slot 9 normally but in slot 8 if gusaversion is 2.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            ' This is slot 8 when gusaversion is 0. Neither branch of this pair writes codearray3,
            ' so slot 8's tag is left as it was, whichever spelling is loaded.
            codearray(gcodecntx) = "abdominal pain in the centre of the abdomen"
            codearray2(gcodecntx) = "0\U"
        End If
        ' This is a separate If rather than an Else, but the two conditions cannot both be true,
        ' so at most one entry is added here.
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "abdominal pain in the center of the abdomen"
            ' The code matches the British entry above, so anything keyed on the code sees the
            ' same entry in either edition; only the displayed text differs.
            codearray2(gcodecntx) = "0\U"
        End If

        gcodecntx = gcodecntx + 1
        ' Slot 9 in either edition, because the pair above always fills slot 8 when gusaversion is
        ' 0 or 1.
        codearray(gcodecntx) = "abdominal pain in upper right quadrant"
        codearray2(gcodecntx) = "0\V"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "severe abdominal pain"
        ' The middle and last characters of a code can be digits, letters or punctuation, as
        ' "0/O", "0&R", "0|I" and "0.7" show. Each is an opaque three-character string here.
        ' Nothing in this routine parses a code or orders codes by character.
        codearray2(gcodecntx) = "0/O"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain (most types)"
        ' Parentheses inside a description, as in "(most types)", are stored exactly as written
        ' and count toward the string's length like any other character. A search for "abdominal
        ' pain" without the parenthesised part matches this text only if it looks for a substring.
        codearray2(gcodecntx) = "0&R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain in lower right quadrant"
        ' Slots 10 through 16 hold severity and quadrant variants of abdominal pain, each with its
        ' own code. Choosing one slot says nothing about the neighbouring slots, since no field
        ' links the variants to one another.
        codearray2(gcodecntx) = "0|I"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain in lower left quadrant"
        ' Not every code begins with "0"; this one and the next begin with "1". Nothing here
        ' relies on a fixed first character.
        codearray2(gcodecntx) = "122"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain in upper left quadrant"
        codearray2(gcodecntx) = "124"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain in upper quadrant"
        ' "080" and "089" are digits in all three places, unlike the mixed codes around them. The
        ' routine handles both forms the same way, as plain strings assigned to codearray2.
        codearray2(gcodecntx) = "080"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal pain in lower quadrant"
        codearray2(gcodecntx) = "089"

        gcodecntx = gcodecntx + 1
        ' Entries on one topic are not always next to each other. "abdominal surgery" follows this
        ' slot, and "abdominal mass or lump in abdomen" sits near the end of the routine. Any code
        ' that needs every abdominal entry has to scan all slots rather than a contiguous range.
        codearray(gcodecntx) = "abnormal sensations or sensory disturbance"
        codearray2(gcodecntx) = "015"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal surgery (past/recent)"
        codearray2(gcodecntx) = "0.7"

        gcodecntx = gcodecntx + 1
        ' This is slot 19 for gusaversion 0 or 1. The letter O in the middle of "0O9", and in
        ' "0O7" below, is a different character from the digit zero, so the codes must be kept
        ' exactly as typed for a match to succeed.
        codearray(gcodecntx) = "abnormal or retarded physical development or growth"
        codearray2(gcodecntx) = "0O9"

        gcodecntx = gcodecntx + 1
        ' Same description as the entry before with a different code, so the text maps to two
        ' codes.
        codearray(gcodecntx) = "abnormal or retarded physical development or growth"
        codearray2(gcodecntx) = "0*J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abnormal vertebrae"
        codearray2(gcodecntx) = "0.O"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        ' Slot 22 for gusaversion 0 or 1. With gusaversion 2 it is slot 21, one lower, because the
        ' centre/center pair above added nothing.
        codearray(gcodecntx) = "abscess"
        codearray2(gcodecntx) = "0O7"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "aches in legs and arms"
        codearray2(gcodecntx) = "0P8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "acne"
        codearray2(gcodecntx) = "0S4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "adhesions"
        codearray2(gcodecntx) = "0`1"

        ' Both spellings get code "0)9", so the edition changes only codearray for this slot.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            ' This is slot 26 when gusaversion is 0. If gusaversion is neither 0 nor 1, neither
            ' spelling loads. Neither the text nor the code "0)9" then exists anywhere in the
            ' arrays, so a search finds nothing at all rather than a different slot.
            codearray(gcodecntx) = "aggressive behaviour"
            codearray2(gcodecntx) = "0)9"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "aggressive behavior"
            codearray2(gcodecntx) = "0)9"
        End If

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        ' Slot 27 for gusaversion 0 or 1. With gusaversion 2 it is slot 25, because the two pairs
        ' above both added nothing.
        codearray(gcodecntx) = "alienation"
        codearray2(gcodecntx) = "0]5"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        ' This text appears again further down with codes "0(3" and "0%M". The shorter "anxiety or
        ' nervousness" entry with the PS tag is a separate slot with its own code.
        codearray(gcodecntx) = "anxiety or nervousness or irritability"
        ' Slot 28 holds the first of the three codes for this text. Every slot is independent, so
        ' a caller that wants all codes for one description has to look at each slot from 1
        ' through gsavecodesx rather than stopping at the first match.
        codearray2(gcodecntx) = "0(W"


        '------------------------------------------------------------------------------------------------------------

        If gusaversion = 0 Then  ' Only translate spelling for USA.
            ' Both branches write the same code, so searches by code give the same slot in both
            ' editions.
            gcodecntx = gcodecntx + 1
            ' Whichever branch runs, this entry lands in slot 29. Anything that reads
            ' codearray2(29) therefore sees "0J9" in both editions, while codearray(29) differs by
            ' one letter.
            codearray(gcodecntx) = "anaemia"
            codearray2(gcodecntx) = "0J9"

        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "anemia"
            codearray2(gcodecntx) = "0J9"

        End If


        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        ' Entries are not in alphabetical order, and the slot index follows file order. Any sorted
        ' display has to be produced elsewhere.
        codearray(gcodecntx) = "amino acids levels high"
        ' Slot 30. The question mark in "0?O" is an ordinary character in a Visual Basic string
        ' literal and needs no escaping.
        codearray2(gcodecntx) = "0?O"


        gcodecntx = gcodecntx + 1
        ' Several descriptions contain the word "bleeding", among them "bleeding under nails",
        ' "internal bleeding" and the plain "bleeding" entry. A whole-string comparison keeps them
        ' apart, but a substring match on "bleeding" returns all of them at once.
        codearray(gcodecntx) = "anal bleeding"
        codearray2(gcodecntx) = "0!A"
        ' Two tags. A tag check has to split on the comma or search within the string, because the
        ' whole value is not a single tag.
        codearray3(gcodecntx) = "GA,GB"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "anal irritation or itchy anus"
        ' Slot 32. The asterisk in "0*7" is literal text. It has special meaning only if a caller
        ' passes the code to a pattern-matching operator such as Like, where * matches any run of
        ' characters.
        codearray2(gcodecntx) = "0*7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "anal pain"
        codearray2(gcodecntx) = "051"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "anal sore"
        codearray2(gcodecntx) = "0*R"

        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            ' In the edition where this branch runs, the entry takes slot 35, and the other branch
            ' would put its spelling in the same slot. Both editions carry the code "0(2".
            codearray(gcodecntx) = "antisocial behaviour"
            codearray2(gcodecntx) = "0(2"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "antisocial behavior"
            codearray2(gcodecntx) = "0(2"
        End If


        gcodecntx = gcodecntx + 1
        ' This is slot 36 for gusaversion 0 or 1. With gusaversion 2, four pairs above add nothing
        ' (centre, aggressive, anaemia and antisocial), so the entry drops to slot 32.
        codearray(gcodecntx) = "appearance of brain damage"
        codearray2(gcodecntx) = "0XH"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "appendix pain"
        codearray2(gcodecntx) = "021"

        ' Differs from "anxiety or nervousness or irritability" by wording and code. Only this one
        ' carries a tag here.
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "anxiety or nervousness"
        ' This is slot 38 for gusaversion 0 or 1, and 34 for gusaversion 2 after the same four
        ' skipped pairs. The PS tag follows the entry, because the tag is written at whatever
        ' index gcodecntx holds at that moment.
        codearray2(gcodecntx) = "0H4"
        ' A single tag has no comma.
        codearray3(gcodecntx) = "PS"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "armpit glands enlarged"
        codearray2(gcodecntx) = "0!9"

        gcodecntx = gcodecntx + 1
        ' This description begins with the same words as "numbness or loss of sensations", which
        ' is loaded twice further down. A prefix or substring search for that shorter text
        ' therefore also returns this arm-specific slot.
        codearray(gcodecntx) = "numbness or loss of sensations in arm/s"
        codearray2(gcodecntx) = "0)P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "arteries swollen"
        codearray2(gcodecntx) = "0{8"
        ' CA is also the third tag of "chest pain or discomfort". A check for CA has to look
        ' inside comma lists to find both slots. An equality test against the whole tag string
        ' matches only this one.
        codearray3(gcodecntx) = "CA"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "asthma"
        codearray2(gcodecntx) = "0J3"
        ' PU is also written for "chest pain or discomfort", both "cough" and "dry cough" slots
        ' that carry tags, and "breathing difficulties or shortness of breath". "wheezing or noisy
        ' breathing" gets no tag line, so tags do not follow topic automatically.
        codearray3(gcodecntx) = "PU"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "auditory hallucinations"
        codearray2(gcodecntx) = "0.Z"
        ' PS is also written for "anxiety or nervousness", "depression" and "mental changes". The
        ' plain "hallucinations" entry further down has no tag line, so the two hallucination
        ' slots differ in tag as well as in code.
        codearray3(gcodecntx) = "PS"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyes sensitive to light"
        ' No tag is written here, even though EYE exists as a tag on "eye inflammation". Each tag
        ' line is typed by hand per entry and is not derived from the description.
        codearray2(gcodecntx) = "0V4"

        ' --------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nausea"
        ' Suppose a first call with gusaversion 0 is followed by a second call with gusaversion 2.
        ' Nausea moves from slot 45 to slot 41, a slot the first call tagged CA for "arteries
        ' swollen". Nausea has no tag line, so after the second call slot 41 pairs nausea with CA.
        codearray2(gcodecntx) = "0A1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "temperature or fever"
        ' Slot 46 for gusaversion 0 or 1. Codes "0A1" through "0A9" run in slot order for this
        ' group, but code order and slot order are unrelated elsewhere, so neither can be used to
        ' find the other.
        codearray2(gcodecntx) = "0A2"
        ' "temperature or fever" is loaded again later with code "0C6" and the same INFECT tag, so
        ' the text maps to two codes.
        codearray3(gcodecntx) = "INFECT"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "convulsions or seizures"
        codearray2(gcodecntx) = "0A3"
        ' The same description appears later with code "010" and no tag line. A lookup that
        ' depends on the tag finds only this slot.
        codearray3(gcodecntx) = "BR"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mild headache"
        codearray2(gcodecntx) = "0A4"
        ' BR is written for "convulsions or seizures" (the "0A3" slot), "mild headache", "severe
        ' headache" and, alongside NE, "dizziness or vertigo".
        codearray3(gcodecntx) = "BR"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "severe headache"
        ' "severe headache", "mild headache", "headache/s", "morning headache" and "head pain" are
        ' separate slots with separate codes. A search for "headache" as a substring finds the
        ' first four but not "head pain".
        codearray2(gcodecntx) = "0A5"
        codearray3(gcodecntx) = "BR"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "chest pain or discomfort"
        ' This is distinct from "chest pain > 30 minutes", "chest pain after exertion" and "severe
        ' chest symptoms", each of which has its own code and no tag. Only this slot carries CH.
        codearray2(gcodecntx) = "0A6"
        ' Three tags on one entry. The order is as written and nothing here sorts it.
        codearray3(gcodecntx) = "CH,PU,CA"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pain in toe"
        ' No tag line follows "pain in toe". Its codearray3 slot keeps any earlier value, the same
        ' as the other untagged slots.
        codearray2(gcodecntx) = "0A7"
        'no letter codes.

        gcodecntx = gcodecntx + 1
        ' "cough" appears twice: here with code "0A8" and tag PU, and again just below with "0B2"
        ' and no tag line.
        codearray(gcodecntx) = "cough"
        codearray2(gcodecntx) = "0A8"
        codearray3(gcodecntx) = "PU"

        gcodecntx = gcodecntx + 1
        ' "dry cough" and "barking cough" are separate slots from both plain "cough" slots. Only
        ' the first plain "cough" and "dry cough" carry PU, and "barking cough" is tagged INFECT
        ' instead.
        codearray(gcodecntx) = "dry cough"
        codearray2(gcodecntx) = "0A9"
        codearray3(gcodecntx) = "PU"

        gcodecntx = gcodecntx + 1
        ' This slot gets no codearray3 line, so its tag value is whatever the slot already held.
        codearray(gcodecntx) = "cough"
        codearray2(gcodecntx) = "0B2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eye inflammation"
        ' The same words also close the longer "swollen eye/s or puffy eye/s or eye inflammation"
        ' entry. A whole-string comparison keeps the two apart, but a substring search on "eye
        ' inflammation" finds both.
        codearray2(gcodecntx) = "0B4"
        ' Tags are not limited to two-letter values; INFL and EYE sit alongside two-letter tags
        ' such as PU.
        codearray3(gcodecntx) = "INFL,EYE"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "difficulty swallowing or pain when swallowing"
        ' This slot has no THROAT tag, while "sore throat" and "throat inflammation or swelling"
        ' do. Membership in a tag group has to be read from codearray3, not inferred from the
        ' wording.
        codearray2(gcodecntx) = "0B5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dizziness or vertigo"
        codearray2(gcodecntx) = "0B6"
        ' NE appears on no other slot in this routine, and GB appears only with "anal bleeding". A
        ' tag with a single member still has to be matched inside the comma list, as here, where
        ' it follows BR.
        codearray3(gcodecntx) = "BR,NE"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "weakness"
        ' "weakness" on its own is a separate slot from "weakness in arm/s", "muscle weakness or
        ' poor muscle tone" and "facial muscle weakness". A substring search on it returns all
        ' four.
        codearray2(gcodecntx) = "0B7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "weakness in arm/s"
        codearray2(gcodecntx) = "0B8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pain"
        ' "pain" is the broadest text in the table. A substring search on it matches a large share
        ' of the descriptions, "no pain" and "no joint pain" included. Only a whole-string
        ' comparison isolates code "0C1".
        codearray2(gcodecntx) = "0C1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "weight loss"
        codearray2(gcodecntx) = "0C2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sore throat"
        codearray2(gcodecntx) = "0C3"
        ' THROAT is written here and on "throat inflammation or swelling". "burning in throat" and
        ' "dry throat" receive no tag line.
        codearray3(gcodecntx) = "THROAT"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "depression"
        codearray2(gcodecntx) = "0C4"
        codearray3(gcodecntx) = "PS"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breathing difficulties or shortness of breath"
        codearray2(gcodecntx) = "0C5"
        codearray3(gcodecntx) = "PU"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "temperature or fever"
        codearray2(gcodecntx) = "0C6"
        ' Second "temperature or fever" slot. The description and tag are the same as the "0A2"
        ' entry, and only the code differs.
        codearray3(gcodecntx) = "INFECT"

        ' Each branch of this pair writes code "0C7", and the pair adds one slot in either
        ' edition.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "hyperbilirubinaemia"
            ' When gusaversion is 0 this branch fills the slot, and the same position would
            ' otherwise hold the other spelling. The description is the only value that differs
            ' between editions; the code is "0C7" in both.
            codearray2(gcodecntx) = "0C7"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "hyperbilirubinemia"
            codearray2(gcodecntx) = "0C7"
        End If


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle weakness or poor muscle tone"
        codearray2(gcodecntx) = "0C8"
        ' MUSCLE is written only here. "muscle cramps", "muscle spasms", "muscle wasting" and the
        ' other muscle entries further down get no tag line.
        codearray3(gcodecntx) = "MUSCLE"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "vomiting"
        codearray2(gcodecntx) = "0C9"
        ' GA is written here and is part of "AB,GA" on slot 1 and "GA,GB" on "anal bleeding". A
        ' substring test for "GA" in codearray3 finds all three.
        codearray3(gcodecntx) = "GA"

        ' The tag is written inside each branch, so the BL tag is present whichever spelling
        ' loads. A tag placed after End If would land on this slot only when one of the branches
        ' ran.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "leukaemia"
            codearray2(gcodecntx) = "0CZ"
            codearray3(gcodecntx) = "BL"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "leukemia"
            codearray2(gcodecntx) = "0CZ"
            codearray3(gcodecntx) = "BL"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen abdomen or abdominal distension"
        ' "019" sits between "0C9"/"0CZ" and "0D1" in slot order. Codes are assigned per entry,
        ' and neither alphabetical nor code order is kept.
        codearray2(gcodecntx) = "019"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen nose"
        codearray2(gcodecntx) = "0D1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sore penis"
        codearray2(gcodecntx) = "0D2"
        ' STD is written only for this slot. Other genital entries below, such as "genitals
        ' infection", have no tag line.
        codearray3(gcodecntx) = "STD"

        ' Same pattern as the previous pair, with the MO tag set in both branches so it follows
        ' either spelling.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "tooth discolouration"
            codearray2(gcodecntx) = "0D3"
            codearray3(gcodecntx) = "MO"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "tooth discoloration"
            codearray2(gcodecntx) = "0D3"
            codearray3(gcodecntx) = "MO"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nasal congestion or nasal obstruction"
        ' The "0D" codes resume here after the "0D3" pair. Slot order follows the code sequence
        ' only loosely in this stretch.
        codearray2(gcodecntx) = "0D5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "knee pain"
        codearray2(gcodecntx) = "0D6"
        ' JOINT appears only on "knee pain". "joint pain", "swollen joint/s or inflamed joint/s"
        ' and "joint movement restricted" are untagged.
        codearray3(gcodecntx) = "JOINT"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "barking cough"
        codearray2(gcodecntx) = "0D7"
        ' INFECT is written here and on both "temperature or fever" slots. The general "infection"
        ' entry further down has no tag line.
        codearray3(gcodecntx) = "INFECT"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "brain inflammation"
        codearray2(gcodecntx) = "0D8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "throat inflammation or swelling"
        codearray2(gcodecntx) = "0D9"
        codearray3(gcodecntx) = "THROAT"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "saliva drooling"
        codearray2(gcodecntx) = "0E1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: uric acid depressed or low"
        ' Blood test results are written with a "blood: " prefix and urine results with "urine: ".
        ' A prefix search on "blood:" returns the test entries but not "blood in urine", "blood in
        ' vomit" or "blood disorder", which have no colon.
        codearray2(gcodecntx) = "0E2"

        gcodecntx = gcodecntx + 1
        ' This is the longest description in this stretch, with parentheses holding several words.
        ' Any consumer that limits text width has to cope with it, because nothing here shortens
        ' descriptions.
        codearray(gcodecntx) = "mental changes (confusion or delirium or disorientation or nonresponsive)"
        codearray2(gcodecntx) = "0E3"
        codearray3(gcodecntx) = "PS"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "forgetfullness or memory loss"
        codearray2(gcodecntx) = "0E4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of sleep or unusual sleep pattern or disturbed sleep pattern"
        ' Slot layout depends on each increment, so the repeat entry below, although identical,
        ' moves every later slot up by one compared with a table that loaded this text once.
        codearray2(gcodecntx) = "0E5"

        ' Exact repeat of the previous entry in both text and code "0E5". It still takes its own
        ' slot and is counted.
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of sleep or unusual sleep pattern or disturbed sleep pattern"
        codearray2(gcodecntx) = "0E5"

        gcodecntx = gcodecntx + 1
        ' Tagged GLAND. The same text is loaded again later with code "063" and no tag line.
        codearray(gcodecntx) = "lymph nodes inflamed or lymph nodes enlarged"
        codearray2(gcodecntx) = "0E6"
        ' GLAND is written only here. "glandular fever" and the later "lymph nodes..." slot with
        ' "063" carry no GLAND tag.
        codearray3(gcodecntx) = "GLAND"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "urinary problems"
        codearray2(gcodecntx) = "0E8"
        ' URINE is written only for "urinary problems". "blood in urine", "cloudy urine", "dark
        ' urine" and "pus in urine" have no tag line.
        codearray3(gcodecntx) = "URINE"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "allergy or allergic reaction"
        codearray2(gcodecntx) = "0E9"
        codearray3(gcodecntx) = "ALLERGY"

        gcodecntx = gcodecntx + 1
        ' No codearray3 line appears after the ALLERGY tag just above. Every slot from this one to
        ' the end keeps whatever its tag element held before the call, on every call.
        codearray(gcodecntx) = "feeling unwell"
        codearray2(gcodecntx) = "0F1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pain in hand/s"
        codearray2(gcodecntx) = "0F2"

        ' nothing 0F3

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "chest rash"
        ' "chest rash", "neck rash", "facial rash", "mouth rash", "nose rash" and the two plain
        ' "rash" slots are all separate entries. A substring search for "rash" returns every one
        ' of them, "mottled skin rash" included.
        codearray2(gcodecntx) = "0F4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "neck rash"
        codearray2(gcodecntx) = "0F5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "rash"
        codearray2(gcodecntx) = "0F6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sore mouth"
        codearray2(gcodecntx) = "0F7"

        ' Shares code "0F7" with "sore mouth" just above, so one code maps to two descriptions, in
        ' different slots.
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pain in mouth"
        codearray2(gcodecntx) = "0F7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "aches and pains"
        codearray2(gcodecntx) = "0F8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "jaundice"
        codearray2(gcodecntx) = "0F9"

        ' nothing 0G0

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of appetite"
        ' The "0G" codes from "0G1" to "0G9" fall in slot order across this group. "0G3" was
        ' already used near the top for "abdominal discomfort/indigestion".
        codearray2(gcodecntx) = "0G1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "soft bones or brittle bones"
        codearray2(gcodecntx) = "0G2"

        ' Paired spellings again; "0G4" is the code in both branches.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "diarrhoea"
            codearray2(gcodecntx) = "0G4"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "diarrhea"
            codearray2(gcodecntx) = "0G4"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "ear infection"
        ' "ear infection", "ear pain" and "ear discharge" are separate slots with unrelated codes.
        ' Nothing here links them beyond shared words in the text.
        codearray2(gcodecntx) = "0G5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "catarrh or runny nose"
        codearray2(gcodecntx) = "0G6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "discharge"
        ' "discharge" on its own sits alongside "ear discharge", "eye discharge" and "vaginal
        ' discharge". Whole-string matching returns only this slot, while substring matching
        ' returns all four.
        codearray2(gcodecntx) = "0G7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sore (painful) eye or eyes"
        codearray2(gcodecntx) = "0G8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "yellow pus"
        codearray2(gcodecntx) = "0G9"


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "headache/s"
        ' "headache/s" uses a slash to cover singular and plural, so a whole-string search for
        ' "headaches" does not match it. The slash is part of the stored text.
        codearray2(gcodecntx) = "0P4"

        ' One slot is added in either edition, with code "023" in both.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "cancer or tumour"
            ' In the edition where this branch runs, it takes the slot the other spelling would
            ' otherwise occupy. Both carry "023", and neither writes a tag.
            codearray2(gcodecntx) = "023"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "cancer or tumor"
            codearray2(gcodecntx) = "023"
        End If

        gcodecntx = gcodecntx + 1
        ' "feeling unwell" is loaded four times, with codes "0F1", "0M8", "0(C" and "0L2". A
        ' description search returns all four.
        codearray(gcodecntx) = "feeling unwell"
        codearray2(gcodecntx) = "0M8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: phosphate elevated or high"
        codearray2(gcodecntx) = "0H1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sweating"
        ' "sweating", "night sweats", "cold sweats" and "decreased or absent sweating" each have
        ' their own code. A substring search for "sweat" catches all four.
        codearray2(gcodecntx) = "0H2"

        gcodecntx = gcodecntx + 1
        ' Second "rash" entry. The earlier one uses "0F6", so the text maps to two codes.
        codearray(gcodecntx) = "rash"
        codearray2(gcodecntx) = "045"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "psychiatric disturbances"
        codearray2(gcodecntx) = "0H8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "back pain"
        codearray2(gcodecntx) = "0H9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blister/s or sore/s"
        ' This entry marks plurals with "/s", while "oral blister(s) or oral ulcer(s) or oral
        ' lesion(s)" uses "(s)". A search for the word "blisters" matches neither text exactly.
        codearray2(gcodecntx) = "0K3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "palpitations or rapid heartbeat"
        ' Slot order here runs "0H7" then "0H6", so codes are not ascending even within a group.
        ' "light tremor" with "0H5" appears much later.
        codearray2(gcodecntx) = "0H7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "severe tremor"
        codearray2(gcodecntx) = "0H6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "ulcer/s"
        codearray2(gcodecntx) = "0W4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin redness"
        codearray2(gcodecntx) = "0N8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "itchy skin or irritated skin"
        codearray2(gcodecntx) = "0I2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "ear pain"
        codearray2(gcodecntx) = "0Q9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "wheezing or noisy breathing"
        codearray2(gcodecntx) = "0Y2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin lump/s or skin nodule/s"
        codearray2(gcodecntx) = "0I4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "red to dark red skin patches or red to dark red skin spots"
        codearray2(gcodecntx) = "0P2"

        gcodecntx = gcodecntx + 1
        ' Repeat of "convulsions or seizures" with a different code and, unlike the "0A3" slot, no
        ' BR tag line.
        codearray(gcodecntx) = "convulsions or seizures"
        ' This code is made of digits only, like "011" and "005" elsewhere. A search by text
        ' returns this slot together with the tagged "0A3" slot.
        codearray2(gcodecntx) = "010"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pneumonia"
        codearray2(gcodecntx) = "022"

        gcodecntx = gcodecntx + 1
        ' "fluid retention or swelling" is loaded again further down with code "0_6". The text
        ' maps to two codes, and a scan by description finds this one first.
        codearray(gcodecntx) = "fluid retention or swelling"
        codearray2(gcodecntx) = "0N9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen joint/s or inflamed joint/s"
        codearray2(gcodecntx) = "0%K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "paralysis"
        codearray2(gcodecntx) = "0U9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin flaking or skin scaling or skin peeling"
        codearray2(gcodecntx) = "0Z8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "vaginal discharge"
        codearray2(gcodecntx) = "0Y9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bad breath"
        codearray2(gcodecntx) = "0Z2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of minerals from bones"
        ' Underscores, as in "0_R" and "0_2", are literal characters. They matter only if a code
        ' is later used in a pattern language that treats the underscore as a wildcard.
        codearray2(gcodecntx) = "0_R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: bacteria in the blood"
        codearray2(gcodecntx) = "0?Z"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood in urine"
        codearray2(gcodecntx) = "0L5"


        ' Pair sharing code "0_2"; the edition only changes the description text.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "bluish skin discolouration"
            ' In the edition where this branch runs, the text and code "0_2" take the slot the
            ' other spelling would occupy. No tag is written in either branch.
            codearray2(gcodecntx) = "0_2"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "bluish skin discoloration"
            codearray2(gcodecntx) = "0_2"
        End If


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "brain impairment or brain damage or brain deterioration"
        codearray2(gcodecntx) = "025"


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "drooping eyelid/s"
        codearray2(gcodecntx) = "0@P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "double vision"
        codearray2(gcodecntx) = "0R1"

        gcodecntx = gcodecntx + 1
        ' Code "0\9" is reused further down for "slowness in some movements", so one code maps to
        ' two descriptions.
        codearray(gcodecntx) = "difficulty willing a movement"
        codearray2(gcodecntx) = "0\9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "ear discharge"
        codearray2(gcodecntx) = "0`9"

        gcodecntx = gcodecntx + 1
        ' The code for this slot is assigned a few lines below with the same index, as gcodecntx
        ' has not moved in between.
        codearray(gcodecntx) = "enlarged liver"

        codearray2(gcodecntx) = "0W6"

        '------------------------------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "enlarged spleen"
        ' The dollar sign in "0$3" is plain text inside the literal. Visual Basic string literals
        ' do no interpolation unless prefixed with $, which this one is not.
        codearray2(gcodecntx) = "0$3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "unusual eye movements"
        codearray2(gcodecntx) = "0Z7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fear or apprehension"
        codearray2(gcodecntx) = "0!3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "frequent urination"
        codearray2(gcodecntx) = "0$C"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hardened liver"
        codearray2(gcodecntx) = "0N4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "elevated or high blood pressure"
        codearray2(gcodecntx) = "0P6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "low blood pressure"
        codearray2(gcodecntx) = "0M5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fluid retention or swelling"
        ' This is the second "fluid retention or swelling" slot, with "0_6"; the earlier one has
        ' "0N9". A lookup keyed on either code returns this same text.
        codearray2(gcodecntx) = "0_6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "impaired recognition or loss of recognition"
        codearray2(gcodecntx) = "0S6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "kidney inflammation or enlargement or distension"
        ' The colon in "0:E" is stored as written. Codes and descriptions are never joined or
        ' split on a colon in this routine.
        codearray2(gcodecntx) = "0:E"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "iron excess"
        codearray2(gcodecntx) = "0]4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "irregular heartbeat"
        ' Code "0O1" is shared with "cardiac arrhythmia" later in the table.
        codearray2(gcodecntx) = "0O1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "joint pain"
        codearray2(gcodecntx) = "0P5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "collapse or loss of consciousness"
        codearray2(gcodecntx) = "0X8"


        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of smell"
        codearray2(gcodecntx) = "0T4"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle inflammation"
        codearray2(gcodecntx) = "0)T"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle pain/s or muscle ache/s"
        codearray2(gcodecntx) = "0R8"

        gcodecntx = gcodecntx + 1
        ' Shares code "0R8" with the entry just above, giving a second description for the same
        ' code.
        codearray(gcodecntx) = "myalgia"
        codearray2(gcodecntx) = "0R8"
        ' code alternative.

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "noise in ear"
        codearray2(gcodecntx) = "0M3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nose bleeds"
        codearray2(gcodecntx) = "0Y5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "period pain"
        ' "period pain" and "similar to period pain" are separate slots. A substring search for
        ' "period pain" returns both, as well as any text that contains it.
        codearray2(gcodecntx) = "007"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "periods stopped or periods absent"
        codearray2(gcodecntx) = "0O8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "poor coordination"
        codearray2(gcodecntx) = "0Z6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "purple pinsize skin spots"
        codearray2(gcodecntx) = "0(Y"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pus in urine"
        codearray2(gcodecntx) = "0_C"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "rapid breathing"
        codearray2(gcodecntx) = "0?E"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "rapid pulse"
        codearray2(gcodecntx) = "076"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "slowness in some movements"
        ' Same code as "difficulty willing a movement", so both texts come back for "0\9".
        codearray2(gcodecntx) = "0\9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sex painful"
        codearray2(gcodecntx) = "0U8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "speech difficulties"
        codearray2(gcodecntx) = "0O3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "thick and broad fingertips"
        codearray2(gcodecntx) = "0_K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "tiredness or drowsiness or falling asleep"
        ' Loaded twice, here with "0|K" and just below with "0|L". Both slots have the same text
        ' and differ only by code.
        codearray2(gcodecntx) = "0|K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "tiredness or drowsiness or falling asleep"
        codearray2(gcodecntx) = "0|L"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "thirst"
        ' "thirst" has code "002", and "loss of voice" further down has "001". Digit-only codes do
        ' not follow slot order.
        codearray2(gcodecntx) = "002"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "twitch or jerking movements"
        codearray2(gcodecntx) = "0$G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "unusual cervical cells"
        codearray2(gcodecntx) = "0$A"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood in vomit"
        codearray2(gcodecntx) = "0K1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "oral blister(s) or oral ulcer(s) or oral lesion(s)"
        codearray2(gcodecntx) = "082"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen ankle/s"
        codearray2(gcodecntx) = "0V6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "constipation"
        codearray2(gcodecntx) = "0S3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin thickening"
        codearray2(gcodecntx) = "0X6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin inflammation"
        codearray2(gcodecntx) = "083"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of vision (gradual)"
        codearray2(gcodecntx) = "0R3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "personality changes"
        codearray2(gcodecntx) = "0X3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bitter taste"
        codearray2(gcodecntx) = "0$9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bad taste"
        ' "bad taste", "bitter taste", "metallic taste" and "loss of taste" are separate slots.
        ' Only a whole-string comparison returns one of them alone.
        codearray2(gcodecntx) = "0]H"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lower back pain"
        ' The back pain slots, "back pain", "lower back pain", "back pain (between shoulder
        ' blades)" and "localised back pain", each carry a different code. They are spread across
        ' the table rather than grouped.
        codearray2(gcodecntx) = "0`F"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "back pain (between shoulder blades)"
        codearray2(gcodecntx) = "0`O"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "back stiffness"
        codearray2(gcodecntx) = "0`G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "buttock dermatitis"
        codearray2(gcodecntx) = "0`S"

        gcodecntx = gcodecntx + 1
        ' "baby" is a single word. A substring search on it also returns "baby refuses to eat".
        codearray(gcodecntx) = "baby"
        codearray2(gcodecntx) = "0(D"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "baby refuses to eat"
        codearray2(gcodecntx) = "0(E"

        ' Pair sharing "0{Q". The divider comment inside each branch does not affect which entry
        ' is added.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            ' In the edition where this branch runs, this text takes the slot, and the other
            ' spelling would occupy the same index with the same code "0{Q".
            codearray(gcodecntx) = "behavioural changes or behavioural problems"
            codearray2(gcodecntx) = "0{Q"
            '------------------------------------------------------------------------------------------------------------
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "behavioral changes or behavioral problems"
            codearray2(gcodecntx) = "0{Q"
            '------------------------------------------------------------------------------------------------------------
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "foul smelling stools"
        codearray2(gcodecntx) = "0`E"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "balance problems or unsteady gait"
        codearray2(gcodecntx) = "0N7"

        gcodecntx = gcodecntx + 1
        ' "bedwetting", "incontinence of urine", "incontinence" and the faeces/feces pair are
        ' separate slots with separate codes.
        codearray(gcodecntx) = "bedwetting"
        codearray2(gcodecntx) = "0.V"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bedridden"
        codearray2(gcodecntx) = "0(I"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bizarre symptoms"
        codearray2(gcodecntx) = "0W3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "incontinence of urine"
        codearray2(gcodecntx) = "011"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bladder prolapse"
        codearray2(gcodecntx) = "0?U"

        ' Pair sharing "0%B". Exactly one slot is added for gusaversion 0 or 1.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            ' In the edition where this branch runs, it fills the slot; the other branch would
            ' fill the same index with "black feces". Both use "0%B".
            codearray(gcodecntx) = "black faeces"
            codearray2(gcodecntx) = "0%B"
            '------------------------------------------------------------------------------------------------------------
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "black feces"
            codearray2(gcodecntx) = "0%B"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blackheads"
        codearray2(gcodecntx) = "0\F"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "long blood clotting times"
        ' Code "0Z4" is shared with "bleeding" later in the table.
        codearray2(gcodecntx) = "0Z4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bleeding under nails"
        codearray2(gcodecntx) = "0`J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blocked bronchi"
        codearray2(gcodecntx) = "0Y1"

        ' Pair sharing "0V1".
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "blood in faeces"
            codearray2(gcodecntx) = "0V1"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "blood in feces"
            codearray2(gcodecntx) = "0V1"
        End If


        gcodecntx = gcodecntx + 1
        ' This text is loaded again later with code "030", so it maps to both "032" and "030".
        codearray(gcodecntx) = "blood in phlegm or blood in saliva"
        codearray2(gcodecntx) = "032"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: glucose elevated or high"
        ' "blood: glucose elevated or high" ("0M1") and "urine: glucose elevated or high" ("0M2")
        ' differ only by their prefix word. A search on "glucose elevated" finds both.
        codearray2(gcodecntx) = "0M1"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: glucose depressed or low"
        codearray2(gcodecntx) = "0)8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: urea elevated or high"
        codearray2(gcodecntx) = "0T2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: triglycerides elevated or high"
        codearray2(gcodecntx) = "0)7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: waste level elevated or high"
        codearray2(gcodecntx) = "0%E"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blue lips or purple lips"
        codearray2(gcodecntx) = "057"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blue tongue"
        codearray2(gcodecntx) = "0[4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blurred vision or impaired vision"
        codearray2(gcodecntx) = "0Y6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "boil/s"
        codearray2(gcodecntx) = "0!H"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bone deformity"
        codearray2(gcodecntx) = "043"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bone infarctions"
        codearray2(gcodecntx) = "0_Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fracture"
        ' No entries near this one link "fracture" to the bone entries around it. Each slot is a
        ' standalone record.
        codearray2(gcodecntx) = "087"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood disorder"
        codearray2(gcodecntx) = "0{K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blue tinge to the whites of the eyes"
        codearray2(gcodecntx) = "0(Z"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blue/black line along gum border"
        codearray2(gcodecntx) = "0_B"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "thick bone or bone inflammation"
        codearray2(gcodecntx) = "0`U"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bone pain"
        codearray2(gcodecntx) = "0V3"

        '------------------------------------------------------------------------------------------------------------

        If gusaversion = 0 Then  ' Only translate spelling for USA.
            ' Pair sharing "068".
            gcodecntx = gcodecntx + 1
            ' In the edition where this branch runs, the faeces spelling takes the slot, and the
            ' feces spelling would take the same index in the other edition. Both carry "068",
            ' distinct from the plain "incontinence" slot's "0%H".
            codearray(gcodecntx) = "incontinence of faeces"
            codearray2(gcodecntx) = "068"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "incontinence of feces"
            codearray2(gcodecntx) = "068"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bowel problems"
        codearray2(gcodecntx) = "0O6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bowel rapture"
        codearray2(gcodecntx) = "0.9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast discomfort"
        codearray2(gcodecntx) = "0?S"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "brain disorder"
        codearray2(gcodecntx) = "064"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "brainstem abnormalities"
        codearray2(gcodecntx) = "0_U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast irritation"
        codearray2(gcodecntx) = "090"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast nipple bleeds"
        codearray2(gcodecntx) = "091"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast nipple thickening"
        codearray2(gcodecntx) = "0?L"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast development in male"
        codearray2(gcodecntx) = "0?5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breathing stopped"
        codearray2(gcodecntx) = "0.8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "breast tenderness or breast pain"
        codearray2(gcodecntx) = "0$6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "brittle hair"
        codearray2(gcodecntx) = "0)M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bringing food up"
        codearray2(gcodecntx) = "0)X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bronchitis"
        ' "bronchitis" stands apart from "blocked bronchi" and "lung infection or chest
        ' infection". No tag links these respiratory slots, since PU is written only higher up the
        ' table.
        codearray2(gcodecntx) = "036"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bruise or bite"
        codearray2(gcodecntx) = "0$Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bruising easily"
        codearray2(gcodecntx) = "0Q2"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burnt skin"
        codearray2(gcodecntx) = "0!R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burning in throat"
        codearray2(gcodecntx) = "0@G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burning pain"
        codearray2(gcodecntx) = "0]@"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burning sensation when passing urine"
        codearray2(gcodecntx) = "0XI"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burning sensation in hands"
        codearray2(gcodecntx) = "0)K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burning sensation in feet"
        codearray2(gcodecntx) = "0)L"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "burping"
        codearray2(gcodecntx) = "066"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "buttock pain"
        codearray2(gcodecntx) = "0_M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sport injury or other injury"
        codearray2(gcodecntx) = "0)Q"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cardiac arrhythmia"
        ' Shares "0O1" with "irregular heartbeat".
        codearray2(gcodecntx) = "0O1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: calcium elevated or high"
        ' The blood-calcium pair ("0R4" high, "0{9" low) and "urine: calcium elevated or high"
        ' ("0R5") are separate slots. Only their text shows the relation between them.
        codearray2(gcodecntx) = "0R4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "catalepsy"
        codearray2(gcodecntx) = "0]_"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: calcium depressed or low"
        codearray2(gcodecntx) = "0{9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "calcium deposits around bone"
        codearray2(gcodecntx) = "0.1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: carbon dioxide elevated or high"
        codearray2(gcodecntx) = "0S7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "change in mole or change in wart"
        codearray2(gcodecntx) = "0I8"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "circulation problems"
        codearray2(gcodecntx) = "0`V"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "child fails to develop normal skills"
        codearray2(gcodecntx) = "0(J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "chills or shivering"
        codearray2(gcodecntx) = "0R6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "severe chest symptoms"
        codearray2(gcodecntx) = "0L6"

        gcodecntx = gcodecntx + 1
        ' The greater-than sign and the digits are part of the description text, not a comparison.
        ' Nothing here interprets them.
        codearray(gcodecntx) = "chest pain > 30 minutes"
        codearray2(gcodecntx) = "0_I"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "chest pain after exertion"
        codearray2(gcodecntx) = "0_J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: cholestrol elevated or high"
        codearray2(gcodecntx) = "0S8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "chromosone abnormality"
        codearray2(gcodecntx) = "0{1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "clear phlegm"
        codearray2(gcodecntx) = "033"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "clitoris inflamed"
        codearray2(gcodecntx) = "0LU"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cloudy cornea or cloudy lens"
        codearray2(gcodecntx) = "0[B"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cloudy urine"
        codearray2(gcodecntx) = "0V7"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "clumsiness"
        codearray2(gcodecntx) = "005"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cold skin"
        codearray2(gcodecntx) = "0)2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cold sweats"
        codearray2(gcodecntx) = "0(G"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "coma"
        codearray2(gcodecntx) = "0R7"

        ' ---------------------------------------------------------------------------

        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "colour perception defect"
            ' In the edition where this branch runs, it fills the slot; the other branch fills the
            ' same index with the other spelling, and both use "0`H".
            codearray2(gcodecntx) = "0`H"
            '------------------------------------------------------------------------------------------------------------
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "color perception defect"
            codearray2(gcodecntx) = "0`H"
            '------------------------------------------------------------------------------------------------------------
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "consciousness fluctuation"
        codearray2(gcodecntx) = "0?A"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "coldness in parts of body"
        codearray2(gcodecntx) = "0$S"

        gcodecntx = gcodecntx + 1
        ' Second slot with this phlegm/saliva text; the earlier one has "032".
        codearray(gcodecntx) = "blood in phlegm or blood in saliva"
        codearray2(gcodecntx) = "030"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "coughing attacks"
        codearray2(gcodecntx) = "0_8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cranial nerve involvement/disorder"
        codearray2(gcodecntx) = "0]8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: creatine phosphokinase elevated or high"
        ' The backslash in "0\2" is an ordinary character in a Visual Basic string literal, since
        ' Visual Basic has no backslash escapes.
        codearray2(gcodecntx) = "0\2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "cyst"
        codearray2(gcodecntx) = "040"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dark tongue"
        codearray2(gcodecntx) = "0{J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dark urine"
        codearray2(gcodecntx) = "0{T"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "impaired hearing or deafness"
        codearray2(gcodecntx) = "0M4"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "painful defecation or difficult defecation"
        codearray2(gcodecntx) = "0\B"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "deformed limbs"
        codearray2(gcodecntx) = "0[G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dehydration"
        codearray2(gcodecntx) = "0L4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "deja vu"
        ' "deja vu" is stored without accents. A lookup with an accented spelling does not match
        ' it.
        codearray2(gcodecntx) = "016"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dental problems"
        codearray2(gcodecntx) = "0!Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "deep breathing"
        codearray2(gcodecntx) = "0_1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "diabetes"
        codearray2(gcodecntx) = "0Z9"

        ' Pair sharing "0[]". The square brackets are literal characters in the code.
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "discoloured nails"
            codearray2(gcodecntx) = "0[]"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "discolored nails"
            codearray2(gcodecntx) = "0[]"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dislocation"
        codearray2(gcodecntx) = "0(K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "sensitivity to cold"
        codearray2(gcodecntx) = "0]P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "doughnut shaped skin swellings"
        codearray2(gcodecntx) = "0[S"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dull facial expression"
        codearray2(gcodecntx) = "0)N"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry eyes or defective lacrimation"
        codearray2(gcodecntx) = "0R2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry gums or sore gums or cracked gums"
        codearray2(gcodecntx) = "0T7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry mouth"
        codearray2(gcodecntx) = "0.P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry throat"
        codearray2(gcodecntx) = "0.Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry vagina"
        codearray2(gcodecntx) = "0Y3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dry skin or cracked skin"
        codearray2(gcodecntx) = "0W1"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dysmetria"
        codearray2(gcodecntx) = "0\A"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "dwarfism"
        codearray2(gcodecntx) = "0]K"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "outside ear area sore/inflamed"
        codearray2(gcodecntx) = "0.G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eczema"
        codearray2(gcodecntx) = "092"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "elevated vaginal pH"
        codearray2(gcodecntx) = "0_7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "elbow dermatitis"
        codearray2(gcodecntx) = "0`Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "emotional outbursts"
        codearray2(gcodecntx) = "0[{"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "epidural abscess"
        codearray2(gcodecntx) = "0]J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "epilepsy or epileptic attack"
        ' "epilepsy or epileptic attack" ("0(M") is separate from both "convulsions or seizures"
        ' slots. No field links them.
        codearray2(gcodecntx) = "0(M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "erratic pulse"
        codearray2(gcodecntx) = "0Y4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "excess amniotic fluid"
        codearray2(gcodecntx) = "0[M"

        gcodecntx = gcodecntx + 1
        ' "green phlegm" is loaded again later with code "0X1".
        codearray(gcodecntx) = "green phlegm"
        codearray2(gcodecntx) = "0*Y"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "excessive saliva"
        codearray2(gcodecntx) = "0@H"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyelid inflamed or eyelid swollen"
        codearray2(gcodecntx) = "0!G"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyelid/s reddened"
        codearray2(gcodecntx) = "0[U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyelid inturned or eyelid outturned"
        codearray2(gcodecntx) = "0[V"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eye discharge"
        codearray2(gcodecntx) = "0[7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyes crossed"
        codearray2(gcodecntx) = "0\H"

        ' Pair sharing "0)A".
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "eye discolouration or eye redness"
            ' In the edition where this branch runs, it takes the slot, and the other spelling
            ' would take the same index. Both use "0)A", and no tag is written.
            codearray2(gcodecntx) = "0)A"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "eye discoloration or eye redness"
            codearray2(gcodecntx) = "0)A"
        End If


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eye problems"
        codearray2(gcodecntx) = "0[Y"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen eye/s or puffy eye/s or eye inflammation"
        codearray2(gcodecntx) = "0V8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eye/s shutting tightly"
        codearray2(gcodecntx) = "0)R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eye ulcer/s"
        codearray2(gcodecntx) = "0)I"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "eyelashes fall out"
        codearray2(gcodecntx) = "0_9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial pain"
        codearray2(gcodecntx) = "0P1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial deformity"
        codearray2(gcodecntx) = "0[C"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial paralysis"
        codearray2(gcodecntx) = "0!D"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial rash"
        codearray2(gcodecntx) = "0@7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial muscle weakness"
        codearray2(gcodecntx) = "0]I"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "facial swelling"
        codearray2(gcodecntx) = "003"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "faint heartbeat"
        ' The parenthesis is part of the three-character code, as in "0](" further down.
        codearray2(gcodecntx) = "0])"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "falling asleep"
        ' "falling asleep" ("026") is also the closing phrase of "tiredness or drowsiness or
        ' falling asleep". A substring search for it returns this slot and both tiredness slots.
        codearray2(gcodecntx) = "026"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fallopian tube infection"
        codearray2(gcodecntx) = "0`C"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "similar to period pain"
        codearray2(gcodecntx) = "0]Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bloating"
        codearray2(gcodecntx) = "081"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fear of water"
        codearray2(gcodecntx) = "0$K"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fibrosis"
        codearray2(gcodecntx) = "0[W"

        gcodecntx = gcodecntx + 1
        ' Second slot with this text; the earlier one has "0(W", and a third with "0%M" follows
        ' later.
        codearray(gcodecntx) = "anxiety or nervousness or irritability"
        codearray2(gcodecntx) = "0(3"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "fishy smell around genitals"
        codearray2(gcodecntx) = "0[O"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "flatulence"
        codearray2(gcodecntx) = "0W8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "foot pain when walking"
        codearray2(gcodecntx) = "0!M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "frequent bleeding or tendency to bleed"
        codearray2(gcodecntx) = "0N5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "frequent periods"
        codearray2(gcodecntx) = "046"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "gallbladder inflamed or gallbladder enlarged"
        codearray2(gcodecntx) = "0[X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "gangrene"
        codearray2(gcodecntx) = "0$U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "genitalia irritation or itchy genitals"
        codearray2(gcodecntx) = "0[P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "genitals infection"
        codearray2(gcodecntx) = "0`B"

        gcodecntx = gcodecntx + 1
        ' "glandular fever" contains "gland" but has no GLAND tag. Tags are written only where a
        ' codearray3 line exists, and none appear this far down.
        codearray(gcodecntx) = "glandular fever"
        codearray2(gcodecntx) = "0@1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "greasy stools"
        codearray2(gcodecntx) = "0(P"

        gcodecntx = gcodecntx + 1
        ' Second "green phlegm" slot; the earlier one has "0*Y".
        codearray(gcodecntx) = "green phlegm"
        codearray2(gcodecntx) = "0X1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "groin pain"
        codearray2(gcodecntx) = "0N1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "groin nodes enlarged or groin nodes inflamed"
        codearray2(gcodecntx) = "0!7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "growth of fine downy hair"
        codearray2(gcodecntx) = "0`6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "gum bleeds"
        codearray2(gcodecntx) = "0$2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hair growth"
        codearray2(gcodecntx) = "0U2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hair loss or baldness"
        codearray2(gcodecntx) = "0M6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "trembling hands or hand tremor"
        codearray2(gcodecntx) = "0(U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "head injury"
        codearray2(gcodecntx) = "054"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hernia"
        codearray2(gcodecntx) = "0]X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "bleeding"
        ' Shares "0Z4" with "long blood clotting times".
        codearray2(gcodecntx) = "0Z4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hallucinations"
        ' This plain "hallucinations" slot has no PS tag, unlike "auditory hallucinations". A
        ' tag-based filter returns only the auditory one.
        codearray2(gcodecntx) = "0{Z"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hiccups"
        codearray2(gcodecntx) = "0(F"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "heart abnormality"
        codearray2(gcodecntx) = "0[A"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "heart inflammation or heart enlargement"
        codearray2(gcodecntx) = "0{3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "heart impairment or heart failure"
        codearray2(gcodecntx) = "0@6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "heart murmur"
        codearray2(gcodecntx) = "0?M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "head pain"
        ' "head pain" ("048") contains no "headache" text, so searches on the headache words miss
        ' it.
        codearray2(gcodecntx) = "048"
        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "swollen head swelling or swelling inside the head"
        codearray2(gcodecntx) = "0J1"


        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "heavy period"
        ' Code "0Z3" is shared with "menorrhagia" later in the table.
        codearray2(gcodecntx) = "0Z3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "urine: calcium elevated or high"
        codearray2(gcodecntx) = "0R5"


        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "urine: glucose elevated or high"
        codearray2(gcodecntx) = "0M2"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "pelvic discomfort or pelvic pain"
        codearray2(gcodecntx) = "0_P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hot skin"
        codearray2(gcodecntx) = "0)3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hot flushes"
        codearray2(gcodecntx) = "0I9"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hypothermia"
        codearray2(gcodecntx) = "041"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hypothyroidism"
        codearray2(gcodecntx) = "0]M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hypersensitivity"
        codearray2(gcodecntx) = "0]%"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hyperventilation"
        codearray2(gcodecntx) = "0)S"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hysteria"
        codearray2(gcodecntx) = "0]*"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "in rare cases other body organs may be affected"
        codearray2(gcodecntx) = "0?8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "incontinence"
        codearray2(gcodecntx) = "0%H"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "invented illness"
        codearray2(gcodecntx) = "0(N"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "internal bleeding causing bruise"
        codearray2(gcodecntx) = "0(X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hoarse voice"
        codearray2(gcodecntx) = "0X9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "hunger or increased appetite"
        codearray2(gcodecntx) = "0.R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "infertility"
        codearray2(gcodecntx) = "028"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "influenza"
        codearray2(gcodecntx) = "058"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "intestinal obstruction"
        codearray2(gcodecntx) = "0(S"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "itching between toes"
        codearray2(gcodecntx) = "0(7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "skin damaged by insects"
        codearray2(gcodecntx) = "0.F"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "impotence"
        codearray2(gcodecntx) = "0W9"

        gcodecntx = gcodecntx + 1
        ' "infection" appears within "no infection", "ear infection" and several others. Only a
        ' whole-string comparison separates the general entry from its negation.
        codearray(gcodecntx) = "infection"
        codearray2(gcodecntx) = "0T3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "inflamed epiglottis"
        codearray2(gcodecntx) = "0*X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "internal abscess"
        codearray2(gcodecntx) = "0.A"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "internal bleeding"
        codearray2(gcodecntx) = "0J4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "intermittent fever or recurrent fever"
        codearray2(gcodecntx) = "034"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "irregular periods"
        codearray2(gcodecntx) = "093"

        gcodecntx = gcodecntx + 1
        ' Third slot for this text, after "0(W" and "0(3".
        codearray(gcodecntx) = "anxiety or nervousness or irritability"
        codearray2(gcodecntx) = "0%M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "iron deficiency"
        codearray2(gcodecntx) = "0Q3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "itchy mole"
        codearray2(gcodecntx) = "0[Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "itchy scalp"
        codearray2(gcodecntx) = "0%X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "itchy wrist"
        codearray2(gcodecntx) = "0[R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "joint movement restricted"
        codearray2(gcodecntx) = "0!J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "joint abnormality or joint deformity"
        codearray2(gcodecntx) = "0_W"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "ketosis"
        codearray2(gcodecntx) = "0`X"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "knee dermatitis"
        codearray2(gcodecntx) = "0`R"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "kidney failure or insufficiency"
        codearray2(gcodecntx) = "0!C"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "kidney stones"
        codearray2(gcodecntx) = "0U4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "knife like pain"
        codearray2(gcodecntx) = "0?J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "kidney disease"
        codearray2(gcodecntx) = "0{L"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lack of ejaculation"
        codearray2(gcodecntx) = "0[K"

        gcodecntx = gcodecntx + 1
        ' This text is loaded again later with code "0)6".
        codearray(gcodecntx) = "numbness or loss of sensations"
        codearray2(gcodecntx) = "098"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "large stools"
        codearray2(gcodecntx) = "0`D"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of motivation"
        codearray2(gcodecntx) = "0T5"


        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "decreased or absent sweating"
        codearray2(gcodecntx) = "0M7"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        ' Third of the four "feeling unwell" slots.
        codearray(gcodecntx) = "feeling unwell"
        codearray2(gcodecntx) = "0(C"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of arm control"
        codearray2(gcodecntx) = "013"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of leg control"
        codearray2(gcodecntx) = "014"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of ability to feel extremes of cold and heat"
        codearray2(gcodecntx) = "0_V"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "leg cramps"
        codearray2(gcodecntx) = "0U7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "leg pain"
        codearray2(gcodecntx) = "0U6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "leg ulcers"
        codearray2(gcodecntx) = "0Q8"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        ' Fourth "feeling unwell" slot, code "0L2".
        codearray(gcodecntx) = "feeling unwell"
        codearray2(gcodecntx) = "0L2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "light-headedness"
        codearray2(gcodecntx) = "0Y7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "light brown patches on skin"
        codearray2(gcodecntx) = "0]U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "light tremor"
        codearray2(gcodecntx) = "0H5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "limb pain"
        codearray2(gcodecntx) = "0[2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "limp when walking"
        codearray2(gcodecntx) = "0?N"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "liver failure or liver damage"
        ' Liver entries, "enlarged liver", "hardened liver" and this one, are spread across the
        ' table with unrelated codes.
        codearray2(gcodecntx) = "0!B"

        gcodecntx = gcodecntx + 1
        ' Not inside a gusaversion branch, so both editions load this same text.
        codearray(gcodecntx) = "localised back pain"
        codearray2(gcodecntx) = "0$5"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loin pain or loin tenderness"
        codearray2(gcodecntx) = "0L3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "long periods"
        codearray2(gcodecntx) = "018"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loose teeth"
        codearray2(gcodecntx) = "0.J"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of breast firmness"
        codearray2(gcodecntx) = "0)H"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of breast milk or prolactin deficiency"
        codearray2(gcodecntx) = "0]L"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of intellect or impaired intellect"
        codearray2(gcodecntx) = "0`7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of libido (sex drive)"
        codearray2(gcodecntx) = "0]N"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of orientation"
        codearray2(gcodecntx) = "0O2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of taste"
        codearray2(gcodecntx) = "0T6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of voice"
        codearray2(gcodecntx) = "001"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "loss of half of the visual field"
        codearray2(gcodecntx) = "0`4"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: low red cell or reticulocyte count"
        codearray2(gcodecntx) = "0P7"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "low urine output (urine retention or reduced production)"
        codearray2(gcodecntx) = "0V5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "abdominal mass or lump in abdomen"
        ' This abdominal entry sits far from the abdominal block at the top, so that block does
        ' not contain every abdominal slot.
        codearray2(gcodecntx) = "0V2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lump in groin area"
        codearray2(gcodecntx) = "0[1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lung infection or chest infection"
        codearray2(gcodecntx) = "008"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lung inflammation or fluid retention in lung"
        codearray2(gcodecntx) = "0{2"

        gcodecntx = gcodecntx + 1
        ' Second lymph nodes slot. It has a different code from the "0E6" entry and no tag line.
        codearray(gcodecntx) = "lymph nodes inflamed or lymph nodes enlarged"
        codearray2(gcodecntx) = "063"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "lymph nodes in groin enlarged"
        codearray2(gcodecntx) = "0!6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "malnutrition"
        codearray2(gcodecntx) = "0]G"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "may appear as dandruff"
        codearray2(gcodecntx) = "0.2"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "meningitis"
        codearray2(gcodecntx) = "0?P"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "menorrhagia"
        ' Shares "0Z3" with "heavy period".
        codearray2(gcodecntx) = "0Z3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mental illness"
        codearray2(gcodecntx) = "0.3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mental stupor"
        codearray2(gcodecntx) = "0$F"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "intellectual impairment"
        codearray2(gcodecntx) = "024"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "metallic taste"
        codearray2(gcodecntx) = "0@I"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "morning headache"
        codearray2(gcodecntx) = "0.T"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mouth infection"
        codearray2(gcodecntx) = "0*Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mouth rash"
        codearray2(gcodecntx) = "0@L"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "micronutrient deficiencies"
        codearray2(gcodecntx) = "0]1"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "migraine"
        ' Another code that starts with "1" rather than "0".
        codearray2(gcodecntx) = "110"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mood disorder or mood swings"
        codearray2(gcodecntx) = "0T9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mottled skin rash"
        codearray2(gcodecntx) = "0[Z"
        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "mottling of teeth"
        ' The closing brace in "0[}" is literal text. Visual Basic string literals give braces no
        ' meaning unless the string is interpolated with $.
        codearray2(gcodecntx) = "0[}"


        ' Pair sharing "0%S".
        If gusaversion = 0 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "mucus or pus in faeces"
            ' This is the last spelling pair in the routine. Every slot after it sits at the same
            ' offset from its gusaversion 0/1 position, lower by the total number of pairs skipped
            ' when gusaversion is neither value.
            codearray2(gcodecntx) = "0%S"
        End If
        If gusaversion = 1 Then  ' Only translate spelling for USA.
            gcodecntx = gcodecntx + 1
            codearray(gcodecntx) = "mucus or pus in feces"
            codearray2(gcodecntx) = "0%S"
        End If

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle cramps"
        codearray2(gcodecntx) = "0N6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle spasms"
        codearray2(gcodecntx) = "0$M"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscular rigidity or myotonia"
        codearray2(gcodecntx) = "0]("

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle stiffness"
        codearray2(gcodecntx) = "0K4"

        '------------------------------------------------------------------------------------------------------------

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle tenderness"
        codearray2(gcodecntx) = "0K5"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "muscle wasting"
        codearray2(gcodecntx) = "074"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nails brittle"
        codearray2(gcodecntx) = "0V9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nail infection"
        codearray2(gcodecntx) = "0(O"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "medicinal drug"
        ' "medicinal drug" is stored like any symptom entry, with a code and no tag. The arrays
        ' draw no distinction between kinds of entry.
        codearray2(gcodecntx) = "0{H"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "neck pain"
        codearray2(gcodecntx) = "0M9"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "neck nodes enlarged or neck nodes inflamed"
        codearray2(gcodecntx) = "0%Q"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nerve damage or nerve disease"
        codearray2(gcodecntx) = "065"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nerve pain"
        codearray2(gcodecntx) = "088"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "neurofibromas"
        codearray2(gcodecntx) = "0[E"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "blood: niacin depressed or low"
        codearray2(gcodecntx) = "0(B"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nightmares"
        codearray2(gcodecntx) = "0{U"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "night sweats"
        codearray2(gcodecntx) = "0R9"

        gcodecntx = gcodecntx + 1
        ' "no infection", "no pain" and "no joint pain" are negative statements stored as ordinary
        ' entries. Substring searches for "infection" or "pain" return them along with the
        ' positive entries.
        codearray(gcodecntx) = "no infection"
        codearray2(gcodecntx) = "031"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "no pain"
        codearray2(gcodecntx) = "099"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "no joint pain"
        codearray2(gcodecntx) = "050"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nose enlargement or nose inflammation"
        codearray2(gcodecntx) = "0)D"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nose rash"
        codearray2(gcodecntx) = "0!8"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "nose redness"
        codearray2(gcodecntx) = "0]7"

        '------------------------------------------------------------------------------------------------------------
        gcodecntx = gcodecntx + 1
        ' Second slot with this text; the earlier one has "098".
        codearray(gcodecntx) = "numbness or loss of sensations"
        codearray2(gcodecntx) = "0)6"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "numbness in hand or loss of sensations in hand"
        codearray2(gcodecntx) = "0*3"

        gcodecntx = gcodecntx + 1
        codearray(gcodecntx) = "numbness in foot or loss of sensations in foot"
        ' This is the final slot filled before gcodecntx is saved. A new entry has to go above the
        ' gsavecodesx assignment; one added after it would be written into the arrays but lie
        ' beyond the saved count, so a scan bounded by that count would miss it.
        codearray2(gcodecntx) = "0?B"

        ' The saved count is the index of the last slot filled, so later searches run over slots 1
        ' through gsavecodesx. Each spelling pair adds exactly one slot, so the count is the same
        ' for gusaversion 0 and 1. With any other value it is lower by the number of pairs
        ' skipped.
        gsavecodesx = gcodecntx


    End Sub


End Module
