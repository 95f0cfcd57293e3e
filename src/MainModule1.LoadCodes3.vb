' Appends a fixed batch of symptom and finding descriptions to two parallel tables. codearray
' holds the readable text and codearray2 the matching three-character code at the same index. The
' routine reads the shared fill counter gsavecodesx into a local copy and advances that copy by
' one before every pair of writes. At the end it stores the last index used back into gsavecodesx,
' so whatever fills the tables next continues in the following slot. gusaversion picks one of two
' spellings for many entries; at 0 and at 1 the branches add the same total number of rows, but a
' few codes land at different indexes. Some descriptions carry more than one code, and some codes
' carry more than one description, so neither column is a unique key.
Partial Module MainModule1

    ''' <summary>
    ''' Fills rows gsavecodesx+1 onward in statement order, using plain If blocks on gusaversion
    ''' instead of a lookup. It needs gsavecodesx to hold the last filled index, and both arrays to
    ''' reach past the final index. Writing past the upper bound raises an error after earlier rows
    ''' are already stored. Nothing clears or checks for existing rows, so a second call appends a
    ''' second copy of every entry after the first rather than overwriting them.
    ''' </summary>
    Public Sub loadcodes_3()
        ' Working index kept as Integer while rows are added; it is narrowed to Short only once,
        ' when it is written back at the end.
        Dim i As Integer
        'save codes c12600
        i = gsavecodesx

        ' Each row increments first and writes second, so gsavecodesx always names the last filled
        ' slot, never the next free one. For example, an entry value of 500 puts "taste sensations
        ' disturbed" at 501 and "obesity" at 502, and leaves slot 500 as it was.
        i = i + 1
        codearray(i) = "taste sensations disturbed"
        ' Every code in this routine is a three-character string starting with "0"; the text and
        ' its code are paired only by sharing the index i.
        codearray2(i) = "0~E"

        i = i + 1
        codearray(i) = "obesity"
        codearray2(i) = "0U1"

        i = i + 1
        codearray(i) = "oily hair"
        ' Visual Basic string literals have no escape sequences, so the backslash is an ordinary
        ' character and this code is exactly three characters long; the same holds for the "|",
        ' "`" and "~" codes further down.
        codearray2(i) = "0\D"

        i = i + 1
        codearray(i) = "oily skin"
        codearray2(i) = "0\C"

        i = i + 1
        codearray(i) = "optic nerve inflammation"
        codearray2(i) = "0[6"

        i = i + 1
        ' This row and "shortness of breath when laying flat" further down have different codes,
        ' so they stay separate rows even though the wording is close.
        codearray(i) = "breathlessness when laying down"
        codearray2(i) = "0_4"

        i = i + 1
        codearray(i) = "ovarian cyst/s"
        codearray2(i) = "0)G"

        i = i + 1
        codearray(i) = "overactivity"
        codearray2(i) = "0{E"

        i = i + 1
        codearray(i) = "overexcitement"
        codearray2(i) = "0{F"

        i = i + 1
        codearray(i) = "ovulation pain"
        codearray2(i) = "0[L"

        i = i + 1
        codearray(i) = "elbow pain"
        codearray2(i) = "0$W"

        i = i + 1
        codearray(i) = "pain at base of spine"
        codearray2(i) = "0]E"

        i = i + 1
        codearray(i) = "pain in the calf"
        codearray2(i) = "0?H"

        i = i + 1
        codearray(i) = "pain in foot"
        ' The code is text, not a number, so its leading zero is kept; comparing it with "071" or
        ' "072" as numbers would lose that digit.
        codearray2(i) = "070"

        i = i + 1
        codearray(i) = "pain in jaw"
        codearray2(i) = "0L8"

        i = i + 1
        codearray(i) = "pain in left arm"
        codearray2(i) = "0L7"

        i = i + 1
        codearray(i) = "pain in perineum"
        codearray2(i) = "0`W"

        i = i + 1
        codearray(i) = "pain in ribs"
        codearray2(i) = "071"

        i = i + 1
        codearray(i) = "pain in thigh/s"
        codearray2(i) = "072"

        i = i + 1
        codearray(i) = "pain in back of thigh"
        codearray2(i) = "0_N"

        i = i + 1
        codearray(i) = "pain in the arm"
        codearray2(i) = "049"

        i = i + 1
        codearray(i) = "painful armpit"
        codearray2(i) = "0N2"

        i = i + 1
        codearray(i) = "painful or tender testicle"
        codearray2(i) = "0?6"

        i = i + 1
        codearray(i) = "painful skin swellings"
        codearray2(i) = "0(8"

        i = i + 1
        codearray(i) = "pain when passing urine"
        codearray2(i) = "035"

        i = i + 1
        codearray(i) = "pale skin (pallor)"
        codearray2(i) = "0Q6"

        ' Exactly one of this block and the next adds a row for code "0`A" when gusaversion is 0
        ' or 1, each with its own spelling. With any other value neither runs, "0`A" is never
        ' loaded, and every later row sits one index lower.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "pale or clay-coloured stools"
            codearray2(i) = "0`A"
        End If

        ' Same code "0`A" as the block above, so text-to-code matching gives the same result under
        ' either setting; only the displayed wording differs.
        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "pale or clay-colored stools" '26may2004
            codearray2(i) = "0`A"
        End If

        i = i + 1
        codearray(i) = "pale around mouth"
        codearray2(i) = "078"

        i = i + 1
        codearray(i) = "palm tissue shrinking"
        codearray2(i) = "0]F"

        i = i + 1
        codearray(i) = "pounding heart"
        codearray2(i) = "0{Y"

        i = i + 1
        codearray(i) = "panic attack"
        codearray2(i) = "0!4"

        i = i + 1
        codearray(i) = "paralysis in hands"
        codearray2(i) = "0!E"

        i = i + 1
        codearray(i) = "paralysis in feet"
        codearray2(i) = "0!F"

        i = i + 1
        codearray(i) = "paraplegia"
        codearray2(i) = "0.K"

        i = i + 1
        codearray(i) = "paranoia"
        codearray2(i) = "0@4"

        ' Like the "0`A" pair, code "0_5" gets one row for gusaversion 0 or 1, and none for any
        ' other value.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "paroxysmal nocturnal dyspnoea"
            codearray2(i) = "0_5"
        End If

        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "paroxysmal nocturnal dyspnea" '26may2004
            codearray2(i) = "0_5"
        End If

        i = i + 1
        codearray(i) = "partial lung collapse"
        codearray2(i) = "0(5"

        i = i + 1
        codearray(i) = "urethral discharge"
        codearray2(i) = "0\3"

        i = i + 1
        codearray(i) = "penis enlargement"
        codearray2(i) = "0\4"

        i = i + 1
        codearray(i) = "internal ulcer/s"
        codearray2(i) = "0S2"

        i = i + 1
        ' This description appears twice, here with "047" and in the next row with "0?R". A search
        ' by text that stops at the first match returns only "047".
        codearray(i) = "pelvic discomfort or pelvic pain"
        codearray2(i) = "047"

        i = i + 1
        ' Second row for the same text, so a text lookup that collects every match gets two codes
        ' for it.
        codearray(i) = "pelvic discomfort or pelvic pain"
        codearray2(i) = "0?R"

        i = i + 1
        codearray(i) = "penis inflammation"
        codearray2(i) = "037"

        i = i + 1
        codearray(i) = "persistent erection"
        codearray2(i) = "0)W"

        i = i + 1
        codearray(i) = "periods of blindness"
        codearray2(i) = "0@M"

        i = i + 1
        codearray(i) = "cough"
        codearray2(i) = "0I1"

        i = i + 1
        codearray(i) = "persistent sore"
        codearray2(i) = "0I5"

        i = i + 1
        codearray(i) = "pleural effusion"
        codearray2(i) = "0_3"

        i = i + 1
        codearray(i) = "pregnant"
        codearray2(i) = "0?F"

        i = i + 1
        codearray(i) = "premature birth"
        codearray2(i) = "0)B"

        i = i + 1
        codearray(i) = "prolonged fever"
        codearray2(i) = "0N3"

        i = i + 1
        codearray(i) = "protrusion of the navel"
        codearray2(i) = "0]W"

        i = i + 1
        codearray(i) = "prostate gland enlarged"
        codearray2(i) = "0?Y"

        i = i + 1
        codearray(i) = "polyp/s"
        codearray2(i) = "0_L"

        i = i + 1
        codearray(i) = "poor circulation to the hands"
        codearray2(i) = "0.M"

        i = i + 1
        codearray(i) = "poor circulation to the feet"
        codearray2(i) = "0.N"

        i = i + 1
        codearray(i) = "poor concentration"
        codearray2(i) = "0.U"

        ' Paired block for code "046": the row count and position match under both settings, and
        ' only the spelling changes.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "polymenorrhoea"
            codearray2(i) = "046"
        End If

        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "polymenorrhea" '26may2004
            codearray2(i) = "046"
        End If

        i = i + 1
        codearray(i) = "posture problems"
        codearray2(i) = "0@3"

        i = i + 1
        codearray(i) = "premenstrual body fluid retention"
        codearray2(i) = "0?T"

        i = i + 1
        codearray(i) = "prostration"
        codearray2(i) = "0?1"

        i = i + 1
        codearray(i) = "protein in urine"
        codearray2(i) = "0_E"

        i = i + 1
        codearray(i) = "protruding eye/s"
        codearray2(i) = "0[5"

        i = i + 1
        codearray(i) = "psychosomatic illness"
        codearray2(i) = "0]A"

        i = i + 1
        codearray(i) = "pupils contracted"
        codearray2(i) = "0?K"

        i = i + 1
        codearray(i) = "pulse rapid and weak"
        codearray2(i) = "0)5"

        i = i + 1
        codearray(i) = "purplish skin"
        codearray2(i) = "0{S"

        i = i + 1
        codearray(i) = "purple skin swellings"
        codearray2(i) = "0`P"

        i = i + 1
        codearray(i) = "purplish and twisted raised skin lines"
        codearray2(i) = "0{6"

        i = i + 1
        codearray(i) = "purplish-red skin lumps"
        codearray2(i) = "0@E"

        i = i + 1
        codearray(i) = "pus around tonsils"
        codearray2(i) = "0!W"

        ' Parentheses and commas inside the text are stored as typed; nothing here splits or
        ' parses the description.
        i = i + 1
        codearray(i) = "mental changes (confusion or delirium or disorientation)"
        codearray2(i) = "0\I"

        i = i + 1
        codearray(i) = "itchy elbow"
        codearray2(i) = "0\J"

        i = i + 1
        codearray(i) = "itchy knee"
        codearray2(i) = "0\K"

        i = i + 1
        codearray(i) = "regurgitation"
        codearray2(i) = "0\L"

        i = i + 1
        codearray(i) = "lipoma"
        codearray2(i) = "0\M"

        i = i + 1
        codearray(i) = "skin thick around limbs"
        codearray2(i) = "0\N"

        i = i + 1
        codearray(i) = "pain in toes"
        codearray2(i) = "0\O"

        i = i + 1
        codearray(i) = "glaucoma"
        codearray2(i) = "0\P"

        ' "abdominal fluid" and "ascites" share code "039". A lookup from code to text that stops
        ' at the first match returns "abdominal fluid", because it comes first in the table.
        i = i + 1
        codearray(i) = "abdominal fluid"
        codearray2(i) = "039"

        i = i + 1
        codearray(i) = "ascites"
        codearray2(i) = "039"

        i = i + 1
        codearray(i) = "excessive abdominal noise"
        codearray2(i) = "0%O"

        i = i + 1
        codearray(i) = "abnormal body movements"
        codearray2(i) = "0(4"

        ' "abnormal arch of the foot" and "pes cavus" both map to "0\R", the same pattern as "039"
        ' above: two texts for one code.
        i = i + 1
        codearray(i) = "abnormal arch of the foot"
        codearray2(i) = "0\R"

        i = i + 1
        codearray(i) = "pes cavus"
        codearray2(i) = "0\R"

        i = i + 1
        codearray(i) = "patient undergoing treatment"
        codearray2(i) = "0\S"

        ' The apostrophe is inside the quotes, so it is part of the stored text and does not start
        ' a comment.
        i = i + 1
        codearray(i) = "Kaposi's sarcoma"
        codearray2(i) = "0\T"

        i = i + 1
        codearray(i) = "mushrooms eaten recently"
        codearray2(i) = "0\W"

        i = i + 1
        codearray(i) = "pain when breathing"
        codearray2(i) = "0\X"

        i = i + 1
        codearray(i) = "tenderness below right ribs"
        codearray2(i) = "0\Y"

        i = i + 1
        codearray(i) = "clammy skin"
        codearray2(i) = "0\Z"

        i = i + 1
        codearray(i) = "gallstones"
        codearray2(i) = "0/1"

        i = i + 1
        codearray(i) = "dermatitis around eyes"
        codearray2(i) = "0/2"

        i = i + 1
        codearray(i) = "hand dermatitis"
        codearray2(i) = "0/3"

        i = i + 1
        codearray(i) = "facial blister(s) or facial ulcer(s) or facial lesion(s)"
        codearray2(i) = "0/4"

        ' Paired spelling block for code "0/5", holding the same index under either gusaversion
        ' value.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "red jelly like faeces"
            codearray2(i) = "0/5"
        End If

        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "red jelly like feces"
            codearray2(i) = "0/5"
        End If

        i = i + 1
        codearray(i) = "arm cannot be moved outwards"
        codearray2(i) = "0/6"

        i = i + 1
        codearray(i) = "pain worse at night"
        codearray2(i) = "0/7"

        i = i + 1
        codearray(i) = "ankle pain"
        codearray2(i) = "0/8"

        i = i + 1
        codearray(i) = "tissue death"
        codearray2(i) = "0/9"

        i = i + 1
        codearray(i) = "toxicity or drug reaction"
        codearray2(i) = "0/A"

        i = i + 1
        codearray(i) = "mental block"
        codearray2(i) = "0/B"

        i = i + 1
        codearray(i) = "projectile vomiting"
        codearray2(i) = "0/C"

        i = i + 1
        codearray(i) = "itching mole"
        codearray2(i) = "0/D"

        i = i + 1
        codearray(i) = "stretch marks on abdomen"
        codearray2(i) = "0/E"

        i = i + 1
        codearray(i) = "stretch marks on breast"
        codearray2(i) = "0/F"

        i = i + 1
        codearray(i) = "fat face"
        codearray2(i) = "0/G"

        i = i + 1
        codearray(i) = "thin arms and/or legs"
        codearray2(i) = "0/H"

        i = i + 1
        codearray(i) = "fever (most types)"
        codearray2(i) = "0/I"

        ' The codes skip "0/J" between "0/I" and "0/K"; nothing in this routine needs the codes to
        ' be contiguous.
        i = i + 1
        codearray(i) = "blackening of toes"
        codearray2(i) = "0/K"

        i = i + 1
        codearray(i) = "blackening of fingers"
        codearray2(i) = "0/L"

        i = i + 1
        codearray(i) = "knock-knees"
        codearray2(i) = "0/M"

        i = i + 1
        codearray(i) = "baby crying or baby screaming"
        codearray2(i) = "0/N"

        i = i + 1
        codearray(i) = "foot deformity"
        codearray2(i) = "0/P"

        i = i + 1
        codearray(i) = "excessive salt in body"
        codearray2(i) = "0/Q"

        i = i + 1
        codearray(i) = "fish eaten recently"
        codearray2(i) = "0/R"

        i = i + 1
        codearray(i) = "recurrent skin blisters"
        codearray2(i) = "0/S"

        i = i + 1
        codearray(i) = "short arms and/or legs"
        codearray2(i) = "0/T"

        ' Prefixes such as "blood:" and "X-ray:" are just part of the stored text; this routine
        ' treats them like any other description.
        i = i + 1
        codearray(i) = "blood: carbon dioxide depressed or low"
        codearray2(i) = "0/U"

        i = i + 1
        codearray(i) = "gum infection"
        codearray2(i) = "0/V"

        i = i + 1
        codearray(i) = "armpit dermatitis"
        codearray2(i) = "0/W"

        i = i + 1
        codearray(i) = "velvet textured skin"
        codearray2(i) = "0/X"

        i = i + 1
        codearray(i) = "nipple like skin growths"
        codearray2(i) = "0/Y"

        i = i + 1
        codearray(i) = "skin changes or skin problems"
        codearray2(i) = "0/Z"

        i = i + 1
        codearray(i) = "adrenal gland failure or insufficiency"
        codearray2(i) = "0:1"

        i = i + 1
        codearray(i) = "gonads small"
        codearray2(i) = "0:2"

        i = i + 1
        codearray(i) = "uterus inflammation"
        codearray2(i) = "0:3"

        i = i + 1
        codearray(i) = "pus inside organ or gland"
        codearray2(i) = "0:4"

        i = i + 1
        codearray(i) = "difficulty controlling limbs"
        codearray2(i) = "0:6"

        i = i + 1
        codearray(i) = "white leg"
        codearray2(i) = "0:7"

        i = i + 1
        codearray(i) = "indicanuria"
        codearray2(i) = "0:8"

        i = i + 1
        codearray(i) = "tremor or shaky movements"
        codearray2(i) = "0:9"

        i = i + 1
        codearray(i) = "gastrointestinal symptoms"
        codearray2(i) = "0:A"

        i = i + 1
        codearray(i) = "purple rash"
        codearray2(i) = "0:B"

        i = i + 1
        codearray(i) = "red weals"
        codearray2(i) = "0:C"

        i = i + 1
        codearray(i) = "leg dermatitis"
        codearray2(i) = "0:D"

        i = i + 1
        codearray(i) = "syphilis"
        codearray2(i) = "0:F"

        ' This text appears again further down with code "0#8" in both gusaversion branches, so it
        ' ends up with two codes under either setting.
        i = i + 1
        codearray(i) = "inadequate blood flow"
        codearray2(i) = "0:G"

        i = i + 1
        codearray(i) = "kidney inflammation or enlargement or distension"
        codearray2(i) = "0:H"

        i = i + 1
        codearray(i) = "wartlike skin eruption"
        codearray2(i) = "0:I"

        ' The row order follows the statement order, not the code order, so the "0:" codes here
        ' are not sorted with the "0/" or "0;" codes around them.
        i = i + 1
        codearray(i) = "X-ray: chest shadows"
        codearray2(i) = "0:J"

        i = i + 1
        codearray(i) = "retropulsion"
        codearray2(i) = "0:K"

        i = i + 1
        codearray(i) = "feeling like fainting"
        codearray2(i) = "0:L"

        i = i + 1
        codearray(i) = "pulse absent"
        codearray2(i) = "0:M"

        i = i + 1
        codearray(i) = "urinary bladder pain"
        codearray2(i) = "0:N"

        i = i + 1
        codearray(i) = "bladder enlarged or distended"
        codearray2(i) = "0:O"

        i = i + 1
        codearray(i) = "sacroiliitis"
        codearray2(i) = "0:P"

        i = i + 1
        codearray(i) = "spondylitis"
        codearray2(i) = "0:Q"

        i = i + 1
        codearray(i) = "joint pain in fingers or joint pain in toes"
        codearray2(i) = "0:R"

        i = i + 1
        codearray(i) = "X-ray: osteophytes"
        codearray2(i) = "0:S"

        i = i + 1
        codearray(i) = "smell sensations disturbed"
        codearray2(i) = "0:T"

        i = i + 1
        codearray(i) = "blood: disturbance to bone marrow blood-cell production"
        codearray2(i) = "0:U"

        i = i + 1
        codearray(i) = "muscle contraction/s or contracture"
        codearray2(i) = "0:V"

        i = i + 1
        codearray(i) = "cataracts"
        codearray2(i) = "0:W"

        i = i + 1
        codearray(i) = "endocrine malfunction"
        codearray2(i) = "0:X"

        i = i + 1
        codearray(i) = "ulcers on hands or fingers"
        codearray2(i) = "0:Y"

        i = i + 1
        codearray(i) = "perisplenitis"
        codearray2(i) = "0:Z"

        i = i + 1
        codearray(i) = "mediastinitis"
        codearray2(i) = "0;1"

        i = i + 1
        codearray(i) = "sudden onset"
        codearray2(i) = "0;2"

        i = i + 1
        codearray(i) = "epididymitis"
        codearray2(i) = "0;3"

        i = i + 1
        codearray(i) = "cold extremities"
        codearray2(i) = "0;4"

        i = i + 1
        codearray(i) = "whoop"
        codearray2(i) = "0;5"

        i = i + 1
        codearray(i) = "frostbite"
        codearray2(i) = "0;6"

        i = i + 1
        codearray(i) = "excessive overeating"
        codearray2(i) = "0;7"

        i = i + 1
        codearray(i) = "claudication"
        codearray2(i) = "0;8"

        i = i + 1
        codearray(i) = "unusual sensations in arm/s"
        codearray2(i) = "0;A"

        i = i + 1
        codearray(i) = "unusual sensations in leg/s"
        codearray2(i) = "0;B"

        i = i + 1
        codearray(i) = "poor urinary stream"
        codearray2(i) = "0;C"

        i = i + 1
        codearray(i) = "straining to empty bladder"
        codearray2(i) = "0;D"

        i = i + 1
        codearray(i) = "slow pulse"
        codearray2(i) = "0;E"

        i = i + 1
        codearray(i) = "bone disease or bone damage"
        codearray2(i) = "0;F"

        i = i + 1
        codearray(i) = "copper ring around cornea"
        codearray2(i) = "0;G"

        i = i + 1
        codearray(i) = "blinking"
        codearray2(i) = "0;H"

        i = i + 1
        codearray(i) = "can not straighten leg"
        codearray2(i) = "0;I"

        i = i + 1
        codearray(i) = "bright red patch in eye"
        codearray2(i) = "0;J"

        i = i + 1
        codearray(i) = "eye turns outwards"
        codearray2(i) = "0;K"

        i = i + 1
        codearray(i) = "enlarged pupil/s or enlarged iris"
        codearray2(i) = "0;L"

        i = i + 1
        codearray(i) = "blood: potassium depressed or low"
        codearray2(i) = "0;M"

        i = i + 1
        codearray(i) = "blood: sodium depressed or low"
        codearray2(i) = "0;N"

        i = i + 1
        codearray(i) = "triangular tissue growth in eye"
        codearray2(i) = "0;O"

        i = i + 1
        codearray(i) = "eyelid/s itchy"
        codearray2(i) = "0;P"

        i = i + 1
        codearray(i) = "intermittent skin rash"
        codearray2(i) = "0;Q"

        i = i + 1
        codearray(i) = "extra heart beats"
        codearray2(i) = "0;R"

        i = i + 1
        codearray(i) = "lymph vessels blocked"
        codearray2(i) = "0;S"

        i = i + 1
        codearray(i) = "recent surgery"
        codearray2(i) = "0;T"

        i = i + 1
        codearray(i) = "warts around anus"
        codearray2(i) = "0;U"

        ' These two labels are stored like any other row; their codes "0;V" and "0;W" are just the
        ' next in sequence here.
        i = i + 1
        codearray(i) = "special pattern 1"
        codearray2(i) = "0;V"

        i = i + 1
        codearray(i) = "special pattern 2"
        codearray2(i) = "0;W"

        i = i + 1
        codearray(i) = "X-ray: opaque bone"
        codearray2(i) = "0;X"

        ' Under gusaversion 1 only, "0;Y" is added here, just before "0;Z". Under 0 it is added
        ' much later, at the start of the large block further down. So from here until that block,
        ' rows under 1 sit one index higher. For example, if "0;X" lands at k, then under 1 "0;Y"
        ' is at k+1, "0;Z" at k+2 and "breast nipple discharge" at k+3; under 0 "0;Z" is at k+1
        ' and that row at k+2.
        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "brown skin discoloration"
            codearray2(i) = "0;Y"
        End If

        ' Paired spelling block for "0;Z"; its index differs between the two settings only because
        ' of the extra row just above.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "orange skin discolouration"
            codearray2(i) = "0;Z"
        End If

        If gusaversion = 1 Then
            i = i + 1
            codearray(i) = "orange skin discoloration" '26may2004
            codearray2(i) = "0;Z"
        End If

        ' From here to the next gusaversion block, the unconditional rows are shifted by one index
        ' between the two settings, as worked out at the "0;Y" row.
        i = i + 1
        codearray(i) = "breast nipple discharge"
        codearray2(i) = "0&1"

        i = i + 1
        codearray(i) = "young person"
        codearray2(i) = "0&2"

        i = i + 1
        codearray(i) = "night blindness"
        codearray2(i) = "0&3"

        i = i + 1
        codearray(i) = "choking or suffocation"
        codearray2(i) = "0&4"

        i = i + 1
        codearray(i) = "premature ejaculation"
        codearray2(i) = "0&5"

        i = i + 1
        codearray(i) = "shortness of breath when laying flat"
        codearray2(i) = "0&6"

        i = i + 1
        codearray(i) = "shortness of breath at night"
        codearray2(i) = "0&7"

        i = i + 1
        codearray(i) = "frothy sputum"
        codearray2(i) = "0&8"

        i = i + 1
        codearray(i) = "exposure to dust"
        codearray2(i) = "0&9"

        i = i + 1
        codearray(i) = "exposure to asbestos"
        codearray2(i) = "0&A"

        i = i + 1
        codearray(i) = "blood: zinc depressed or low"
        codearray2(i) = "0&B"

        i = i + 1
        codearray(i) = "ring around cornea"
        codearray2(i) = "0&D"

        i = i + 1
        codearray(i) = "highly curved nails"
        codearray2(i) = "0&F"

        i = i + 1
        codearray(i) = "tooth pain"
        codearray2(i) = "0&G"

        i = i + 1
        codearray(i) = "unusual nose shape or deformed nose"
        codearray2(i) = "0&H"

        i = i + 1
        codearray(i) = "unusual shaped red cells"
        codearray2(i) = "0&I"

        i = i + 1
        codearray(i) = "swollen wrist"
        codearray2(i) = "0&J"

        i = i + 1
        codearray(i) = "pain at regular intervals"
        codearray2(i) = "0&K"

        ' "not a common condition" and "a common condition" have distinct codes, "0&L" and "0&M";
        ' a text search by substring could match both.
        i = i + 1
        codearray(i) = "not a common condition"
        codearray2(i) = "0&L"

        i = i + 1
        codearray(i) = "a common condition"
        codearray2(i) = "0&M"

        i = i + 1
        codearray(i) = "headaches (most types)"
        codearray2(i) = "0&N"

        i = i + 1
        codearray(i) = "stress"
        codearray2(i) = "0&P"

        i = i + 1
        codearray(i) = "occasional vomiting"
        codearray2(i) = "0&Q"

        i = i + 1
        codearray(i) = "very enlarged spleen"
        codearray2(i) = "0&T"

        i = i + 1
        codearray(i) = "high urine output"
        codearray2(i) = "0&U"

        i = i + 1
        codearray(i) = "back pain (most types)"
        codearray2(i) = "0&V"

        i = i + 1
        codearray(i) = "inherited disorder"
        codearray2(i) = "0&W"

        i = i + 1
        codearray(i) = "fleshy material in menstrual blood"
        codearray2(i) = "0&X"

        ' The "0|" codes start here, but later rows return to "0~" codes, so rows for one code
        ' prefix are spread through the table rather than grouped.
        i = i + 1
        codearray(i) = "chest pain (most types)"
        codearray2(i) = "0|1"

        i = i + 1
        codearray(i) = "rambling speech"
        codearray2(i) = "0|2"

        i = i + 1
        codearray(i) = "multiple abscesses"
        codearray2(i) = "0|3"

        i = i + 1
        codearray(i) = "bleeding from ear"
        codearray2(i) = "0|4"

        i = i + 1
        codearray(i) = "polyp/s in the ear"
        codearray2(i) = "0|5"

        i = i + 1
        codearray(i) = "polyp/s in the rectal canal"
        codearray2(i) = "0|6"

        i = i + 1
        codearray(i) = "polyp/s in the cervix"
        codearray2(i) = "0|7"

        i = i + 1
        codearray(i) = "granuloma"
        codearray2(i) = "0|8"

        i = i + 1
        codearray(i) = "personality disorder"
        codearray2(i) = "0|9"

        i = i + 1
        codearray(i) = "ear feels full or ear feels partially blocked"
        codearray2(i) = "0|A"

        i = i + 1
        codearray(i) = "alcoholic"
        codearray2(i) = "0|B"

        i = i + 1
        codearray(i) = "swollen scrotum"
        codearray2(i) = "0|C"

        i = i + 1
        codearray(i) = "child"
        codearray2(i) = "0|D"

        i = i + 1
        codearray(i) = "gradual onset of symptoms"
        codearray2(i) = "0|E"

        i = i + 1
        codearray(i) = "breast changes"
        codearray2(i) = "0|F"

        i = i + 1
        codearray(i) = "paralysis in arm"
        codearray2(i) = "0|G"

        i = i + 1
        codearray(i) = "nail changes"
        codearray2(i) = "0|H"

        i = i + 1
        codearray(i) = "flaccid paralysis"
        codearray2(i) = "0|J"

        ' Returns to the "0~" codes first used for "taste sensations disturbed" at the top of this
        ' routine.
        i = i + 1
        codearray(i) = "sensitivity to heat"
        codearray2(i) = "0~K"

        i = i + 1
        codearray(i) = "twitch or jerking movements"
        codearray2(i) = "0~L"

        i = i + 1
        codearray(i) = "burning chest pain around breastbone"
        codearray2(i) = "0~M"

        ' Same text in this row and the next, with codes "0~N" and "0~O"; a text search that stops
        ' at the first match never reaches "0~O".
        i = i + 1
        codearray(i) = "severe chest symptoms"
        codearray2(i) = "0~N"

        i = i + 1
        codearray(i) = "severe chest symptoms"
        codearray2(i) = "0~O"

        i = i + 1
        codearray(i) = "widespread skin rash"
        codearray2(i) = "0~P"

        i = i + 1
        codearray(i) = "putrid sputum"
        codearray2(i) = "0~Q"

        i = i + 1
        codearray(i) = "not vaccinated against"
        codearray2(i) = "0~R"

        i = i + 1
        codearray(i) = "reduced immunity"
        codearray2(i) = "0~S"

        ' Adds 18 rows for gusaversion 0. The first of them is "0;Y", which the 1 setting already
        ' added near "0;Z", so this block is one row longer than its counterpart below. After both
        ' blocks, the two settings have advanced i by the same amount.
        If gusaversion = 0 Then
            i = i + 1
            codearray(i) = "brown skin discolouration"
            codearray2(i) = "0;Y"

            i = i + 1
            codearray(i) = "vaginal odour"
            codearray2(i) = "0~T"

            i = i + 1
            codearray(i) = "unusual breath odour"
            codearray2(i) = "0~U"

            i = i + 1
            codearray(i) = "change of colour of the vulva"
            codearray2(i) = "0~V"

            i = i + 1
            codearray(i) = "cheesy odour"
            codearray2(i) = "0~W"

            i = i + 1
            codearray(i) = "rash under nappy"
            codearray2(i) = "0#2"

            i = i + 1
            codearray(i) = "ivory-coloured waxy skin plaques"
            codearray2(i) = "0#3"

            i = i + 1
            codearray(i) = "skin discolouration particularly on legs"
            codearray2(i) = "0#4"

            i = i + 1
            codearray(i) = "blood: haemoglobin elevated or high"
            codearray2(i) = "0#6"

            i = i + 1
            codearray(i) = "haemolysis"
            codearray2(i) = "0#7"

            ' Second code "0#8" for text that already has "0:G" above; the 1 block repeats it with
            ' the same wording.
            i = i + 1
            codearray(i) = "inadequate blood flow"
            codearray2(i) = "0#8"

            i = i + 1
            codearray(i) = "anaesthesia of lower jaw"
            codearray2(i) = "0#A"

            i = i + 1
            codearray(i) = "adrenal gland haemorrhage"
            codearray2(i) = "0#B"

            i = i + 1
            codearray(i) = "lab: outpouching in the midthoracic oesophagus"
            codearray2(i) = "0#F"

            i = i + 1
            codearray(i) = "oesophagitis"
            codearray2(i) = "0#I"

            i = i + 1
            codearray(i) = "carboxyhaemoglobin"
            codearray2(i) = "0#L"

            ' Code "0#O" here, and the same text gets "0MI" later, so it too has two codes under
            ' either setting.
            i = i + 1
            codearray(i) = "bruise on hand or haematoma on hand"
            codearray2(i) = "0#O"

            i = i + 1
            codearray(i) = "papilloedema"
            codearray2(i) = "0#R"

        End If

        ' Adds 17 rows for gusaversion 1, without "0;Y" because that row was already added near
        ' "0;Z". Each code holds the same relative place as in the 0 block, after that block's
        ' leading "0;Y" row.
        If gusaversion = 1 Then '26may2004
            i = i + 1
            codearray(i) = "vaginal odor" 'change spelling
            codearray2(i) = "0~T"

            i = i + 1
            codearray(i) = "unusual breath odor" 'change spelling
            codearray2(i) = "0~U"

            i = i + 1
            codearray(i) = "change of color of the vulva" 'change spelling
            codearray2(i) = "0~V"

            i = i + 1
            codearray(i) = "cheesy odor" 'change spelling
            codearray2(i) = "0~W"

            i = i + 1
            codearray(i) = "rash under diaper" 'change spelling
            codearray2(i) = "0#2"

            i = i + 1
            codearray(i) = "ivory-colored waxy skin plaques" 'change spelling
            codearray2(i) = "0#3"

            i = i + 1
            codearray(i) = "skin discoloration particularly on legs" 'change spelling
            codearray2(i) = "0#4"

            i = i + 1
            codearray(i) = "blood: hemoglobin elevated or high" 'change spelling
            codearray2(i) = "0#6"

            i = i + 1
            codearray(i) = "hemolysis" 'change spelling
            codearray2(i) = "0#7"

            ' This text has no spelling variant, but it stays inside the branch so the code "0#8"
            ' keeps its place in the row order for setting 1.
            i = i + 1
            codearray(i) = "inadequate blood flow"
            codearray2(i) = "0#8"

            i = i + 1
            codearray(i) = "anesthesia of lower jaw" 'change spelling
            codearray2(i) = "0#A"

            i = i + 1
            codearray(i) = "adrenal gland hemorrhage" 'change spelling
            codearray2(i) = "0#B"

            i = i + 1
            codearray(i) = "lab: outpouching in the midthoracic esophagus" 'change spelling
            codearray2(i) = "0#F"

            i = i + 1
            codearray(i) = "esophagitis" 'change spelling
            codearray2(i) = "0#I"

            i = i + 1
            codearray(i) = "carboxyhemoglobin" 'change spelling
            codearray2(i) = "0#L"

            i = i + 1
            codearray(i) = "bruise on hand or hematoma on hand" 'change spelling
            codearray2(i) = "0#O"

            i = i + 1
            codearray(i) = "papilledema" 'change spelling
            codearray2(i) = "0#R"

        End If

        ' Because the two earlier branches add the same number of rows in total, "hereditary"
        ' lands at the same index under gusaversion 0 and 1.
        i = i + 1
        codearray(i) = "hereditary"
        codearray2(i) = "0#Q"

        i = i + 1
        codearray(i) = "severe itching"
        codearray2(i) = "0#S"

        ' "0JJ" is added unconditionally, while the other "0J" codes come from the branch blocks
        ' that follow.
        i = i + 1
        codearray(i) = "blood: uric acid elevated or high"
        codearray2(i) = "0JJ"

        ' Adds 72 rows for gusaversion 0, matching the 72 in the block for 1. Most codes keep the
        ' same position, but "0HL" is placed differently, so a few rows differ in index between
        ' the two settings.
        If gusaversion = 0 Then '21may2004
            i = i + 1
            codearray(i) = "uraemia"
            codearray2(i) = "0#U"

            i = i + 1
            codearray(i) = "microscopic haematuria"
            codearray2(i) = "0#T"

            i = i + 1
            codearray(i) = "hypogammaglobulinaemia"
            codearray2(i) = "0JB"

            i = i + 1
            codearray(i) = "hypochloraemia"
            codearray2(i) = "0JC"

            i = i + 1
            codearray(i) = "hyperketonaemia"
            codearray2(i) = "0JD"

            i = i + 1
            codearray(i) = "hypergammaglobulinaemia"
            codearray2(i) = "0JE"

            i = i + 1
            codearray(i) = "lipidaemia"
            codearray2(i) = "0JF"

            i = i + 1
            codearray(i) = "hyperammonaemia"
            codearray2(i) = "0JH"

            i = i + 1
            codearray(i) = "ketonaemia"
            codearray2(i) = "0JI"

            i = i + 1
            codearray(i) = "hyperlacticacidaemia"
            codearray2(i) = "0JK"

            i = i + 1
            codearray(i) = "gastro-oesophageal reflux"
            codearray2(i) = "0JL"

            i = i + 1
            codearray(i) = "oesophageal webs"
            codearray2(i) = "0JM"

            i = i + 1
            codearray(i) = "oesophageal dysmotility"
            codearray2(i) = "0JN"

            i = i + 1
            codearray(i) = "Barrett's Oesophagus"
            codearray2(i) = "0JQ"

            i = i + 1
            codearray(i) = "bleeding oesophageal varices"
            codearray2(i) = "0JR"

            i = i + 1
            codearray(i) = "history of reflux oesophagitis"
            codearray2(i) = "0JU"

            i = i + 1
            codearray(i) = "hypoalbuminaemia"
            codearray2(i) = "0JV"

            i = i + 1
            codearray(i) = "splinter haemorrhage in eye"
            codearray2(i) = "0JW"

            i = i + 1
            codearray(i) = "vitreous haemorrhage"
            codearray2(i) = "0JZ"

            ' In this block "0HA", "0HB", "0HC", "0KI" and "0KQ" come before "0HL"; the 1 block
            ' puts "0HL" ahead of "0HA", so these five rows sit one index lower here than under 1.
            i = i + 1
            codearray(i) = "haemophilia"
            codearray2(i) = "0HA"

            i = i + 1
            codearray(i) = "chest pain in the centre of chest"
            codearray2(i) = "0HB"

            i = i + 1
            codearray(i) = "lab: white matter oedema"
            codearray2(i) = "0HC"

            i = i + 1
            codearray(i) = "phaeochromocytoma"
            codearray2(i) = "0KI"

            i = i + 1
            codearray(i) = "foetus"
            codearray2(i) = "0KQ"

            ' "0HL" comes after "0KQ" under setting 0, so "flesh coloured lesion or tumour" sits
            ' five rows later here than its counterpart does under setting 1.
            i = i + 1
            codearray(i) = "flesh coloured lesion or tumour"
            codearray2(i) = "0HL"

            i = i + 1
            codearray(i) = "absence of foetus"
            codearray2(i) = "0KS"

            i = i + 1
            codearray(i) = "knee discolouration"
            codearray2(i) = "0KU"

            i = i + 1
            codearray(i) = "foetus exposed to rubella virus"
            codearray2(i) = "0LB"

            i = i + 1
            codearray(i) = "compulsive behaviour"
            codearray2(i) = "0LC"

            i = i + 1
            codearray(i) = "self-stimulating behaviour"
            codearray2(i) = "0LD"

            i = i + 1
            codearray(i) = "corneal stromal oedema"
            codearray2(i) = "0LE"

            i = i + 1
            codearray(i) = "haemolytic anaemia"
            codearray2(i) = "0LF"

            i = i + 1
            codearray(i) = "rash with foul odour"
            codearray2(i) = "0LG"

            i = i + 1
            codearray(i) = "haemangiopericytoma"
            codearray2(i) = "0LN"

            i = i + 1
            codearray(i) = "coffee coloured urine"
            codearray2(i) = "0LP"

            i = i + 1
            codearray(i) = "lymph node mass adherent to the oesophagus"
            codearray2(i) = "0LQ"

            i = i + 1
            codearray(i) = "black discolouration in the nose"
            codearray2(i) = "0LS"

            i = i + 1
            codearray(i) = "black discolouration on the palate"
            codearray2(i) = "0LT"

            i = i + 1
            codearray(i) = "bloody mucous-like diarrhoea"
            codearray2(i) = "0LV"

            i = i + 1
            codearray(i) = "cerebral oedema"
            codearray2(i) = "0LW"

            i = i + 1
            codearray(i) = "retinal haemorrhage/s"
            codearray2(i) = "0LX"

            i = i + 1
            codearray(i) = "chest mass adjacent to oesophagus"
            codearray2(i) = "0LY"

            i = i + 1
            codearray(i) = "especially foul smelling diarrhoea"
            codearray2(i) = "0LZ"

            i = i + 1
            codearray(i) = "eye: flame-shaped haemorrhage"
            codearray2(i) = "0MA"

            i = i + 1
            codearray(i) = "multifetal gestation with subsequent disappearance of one or more foetuses"
            codearray2(i) = "0MB"

            i = i + 1
            codearray(i) = "oesophageal narrowing"
            codearray2(i) = "0MC"

            i = i + 1
            codearray(i) = "oesophageal spasms in the morning"
            codearray2(i) = "0MD"

            i = i + 1
            codearray(i) = "haematoma"
            codearray2(i) = "0MF"

            i = i + 1
            codearray(i) = "transient ischaemic attack/s"
            codearray2(i) = "0MG"

            ' Second code "0MI" for the text that already has "0#O" above, so a first-match search
            ' by text returns "0#O".
            i = i + 1
            codearray(i) = "bruise on hand or haematoma on hand"
            codearray2(i) = "0MI"

            i = i + 1
            codearray(i) = "grey baby"
            codearray2(i) = "0MJ"

            i = i + 1
            codearray(i) = "obstetric haemorrhage"
            codearray2(i) = "0MK"

            i = i + 1
            codearray(i) = "postpartum haemorrhage"
            codearray2(i) = "0ML"

            i = i + 1
            codearray(i) = "antepartum haemorrhage"
            codearray2(i) = "0MN"

            i = i + 1
            codearray(i) = "iron deficiency anaemia"
            codearray2(i) = "0MO"

            i = i + 1
            codearray(i) = "severe anaemia"
            codearray2(i) = "0MP"

            i = i + 1
            codearray(i) = "foetus: bowing of the extremities"
            codearray2(i) = "0MQ"

            i = i + 1
            codearray(i) = "blood: haematocrit elevated or high"
            codearray2(i) = "0MR"

            i = i + 1
            codearray(i) = "blood: haematocrit decreased or low"
            codearray2(i) = "0MS"

            i = i + 1
            codearray(i) = "hypocalcaemic tetany"
            codearray2(i) = "0MT"

            i = i + 1
            codearray(i) = "overshoot in haemoglobin and haematocrit after red blood cell transfusion"
            codearray2(i) = "0MU"

            i = i + 1
            codearray(i) = "honey-coloured crusts"
            codearray2(i) = "0NA"

            i = i + 1
            codearray(i) = "Haemolytic Uraemic Syndrome"
            codearray2(i) = "0NB"

            i = i + 1
            codearray(i) = "ischaemia in the vertebrobasilar distribution"
            codearray2(i) = "0NC"

            i = i + 1
            codearray(i) = "myelophthisic anaemia"
            codearray2(i) = "0ND"

            i = i + 1
            codearray(i) = "hypoxaemia of the retina"
            codearray2(i) = "0NE"

            i = i + 1
            codearray(i) = "hypoxaemic signs"
            codearray2(i) = "0NF"

            i = i + 1
            codearray(i) = "mild hypoxaemia"
            codearray2(i) = "0NG"

            i = i + 1
            codearray(i) = "chronic haemolytic disease"
            codearray2(i) = "0NH"

            i = i + 1
            codearray(i) = "spur cell anaemia"
            codearray2(i) = "0NJ"

            i = i + 1
            codearray(i) = "blood: haemoglobin decreased or low"
            codearray2(i) = "0NK"

            i = i + 1
            codearray(i) = "tooth discolouration"
            codearray2(i) = "0NY"
        End If

        ' Adds 72 rows for gusaversion 1, so "hereditary" and any rows appended later keep the
        ' same index as under 0. Within the block, only the "0HL" move changes positions.
        If gusaversion = 1 Then '26may2004
            i = i + 1
            codearray(i) = "uremia" 'change spelling
            codearray2(i) = "0#U"

            i = i + 1
            codearray(i) = "microscopic hematuria" 'change spelling
            codearray2(i) = "0#T"

            i = i + 1
            codearray(i) = "hypogammaglobulinemia" 'change spelling
            codearray2(i) = "0JB"

            i = i + 1
            codearray(i) = "hypochloremia" 'change spelling
            codearray2(i) = "0JC"

            i = i + 1
            codearray(i) = "hyperketonemia" 'change spelling
            codearray2(i) = "0JD"

            i = i + 1
            codearray(i) = "hypergammaglobulinemia" 'change spelling
            codearray2(i) = "0JE"

            i = i + 1
            codearray(i) = "lipidemia" 'change spelling
            codearray2(i) = "0JF"

            i = i + 1
            codearray(i) = "hyperammonemia" 'change spelling
            codearray2(i) = "0JH"

            i = i + 1
            codearray(i) = "ketonemia" 'change spelling
            codearray2(i) = "0JI"

            i = i + 1
            codearray(i) = "hyperlacticacidemia" 'change spelling
            codearray2(i) = "0JK"

            i = i + 1
            codearray(i) = "gastro-esophageal reflux" 'change spelling
            codearray2(i) = "0JL"

            i = i + 1
            codearray(i) = "esophageal webs" 'change spelling
            codearray2(i) = "0JM"

            i = i + 1
            codearray(i) = "esophageal dysmotility" 'change spelling
            codearray2(i) = "0JN"

            i = i + 1
            codearray(i) = "Barrett's Esophagus" 'change spelling
            codearray2(i) = "0JQ"

            i = i + 1
            codearray(i) = "bleeding esophageal varices" 'change spelling
            codearray2(i) = "0JR"

            i = i + 1
            codearray(i) = "history of reflux esophagitis" 'change spelling
            codearray2(i) = "0JU"

            i = i + 1
            codearray(i) = "hypoalbuminemia" 'change spelling
            codearray2(i) = "0JV"

            i = i + 1
            codearray(i) = "splinter hemorrhage in eye" 'change spelling
            codearray2(i) = "0JW"

            i = i + 1
            codearray(i) = "vitreous hemorrhage" 'change spelling
            codearray2(i) = "0JZ"

            ' Under setting 1 "0HL" comes right after "0JZ" and before "0HA". Any caller reaching
            ' a row by a fixed index would find different entries here depending on the setting.
            i = i + 1
            codearray(i) = "flesh colored lesion or tumor" 'change spelling
            codearray2(i) = "0HL"

            i = i + 1
            codearray(i) = "hemophilia" 'change spelling
            codearray2(i) = "0HA"

            i = i + 1
            codearray(i) = "chest pain in the center of chest" 'change spelling
            codearray2(i) = "0HB"

            i = i + 1
            codearray(i) = "lab: white matter edema" 'change spelling
            codearray2(i) = "0HC"

            i = i + 1
            codearray(i) = "pheochromocytoma" 'change spelling
            codearray2(i) = "0KI"

            i = i + 1
            codearray(i) = "fetus" 'change spelling
            codearray2(i) = "0KQ"

            i = i + 1
            codearray(i) = "absence of fetus" 'change spelling
            codearray2(i) = "0KS"

            i = i + 1
            codearray(i) = "knee discoloration" 'change spelling
            codearray2(i) = "0KU"

            i = i + 1
            codearray(i) = "fetus exposed to rubella virus" 'change spelling
            codearray2(i) = "0LB"

            i = i + 1
            codearray(i) = "compulsive behavior" 'change spelling
            codearray2(i) = "0LC"

            i = i + 1
            codearray(i) = "self-stimulating behavior" 'change spelling
            codearray2(i) = "0LD"

            i = i + 1
            codearray(i) = "corneal stromal edema" 'change spelling
            codearray2(i) = "0LE"

            i = i + 1
            codearray(i) = "hemolytic anemia" 'change spelling
            codearray2(i) = "0LF"

            i = i + 1
            codearray(i) = "rash with foul odor" 'change spelling
            codearray2(i) = "0LG"

            i = i + 1
            codearray(i) = "hemangiopericytoma" 'change spelling
            codearray2(i) = "0LN"

            i = i + 1
            codearray(i) = "coffee colored urine" 'change spelling
            codearray2(i) = "0LP"

            i = i + 1
            codearray(i) = "lymph node mass adherent to the esophagus" 'change spelling
            codearray2(i) = "0LQ"

            i = i + 1
            codearray(i) = "black discoloration in the nose" 'change spelling
            codearray2(i) = "0LS"

            i = i + 1
            codearray(i) = "black discoloration on the palate" 'change spelling
            codearray2(i) = "0LT"

            i = i + 1
            codearray(i) = "bloody mucous-like diarrhea" 'change spelling
            codearray2(i) = "0LV"

            i = i + 1
            codearray(i) = "cerebral edema" 'change spelling
            codearray2(i) = "0LW"

            i = i + 1
            codearray(i) = "retinal hemorrhage/s" 'change spelling
            codearray2(i) = "0LX"

            i = i + 1
            codearray(i) = "chest mass adjacent to esophagus" 'change spelling
            codearray2(i) = "0LY"

            i = i + 1
            codearray(i) = "especially foul smelling diarrhea" 'change spelling
            codearray2(i) = "0LZ"

            i = i + 1
            codearray(i) = "eye: flame-shaped hemorrhage" 'change spelling
            codearray2(i) = "0MA"

            i = i + 1
            codearray(i) = "multifetal gestation with subsequent disappearance of one or more fetuses" 'change spelling
            codearray2(i) = "0MB"

            i = i + 1
            codearray(i) = "esophageal narrowing" 'change spelling
            codearray2(i) = "0MC"

            i = i + 1
            codearray(i) = "esophageal spasms in the morning" 'change spelling
            codearray2(i) = "0MD"

            i = i + 1
            codearray(i) = "hematoma" 'change spelling
            codearray2(i) = "0MF"

            i = i + 1
            codearray(i) = "transient ischemic attack/s" 'change spelling
            codearray2(i) = "0MG"

            ' Same second code "0MI" as in the 0 block; with no spelling change, only the row's
            ' position within the branch matters.
            i = i + 1
            codearray(i) = "bruise on hand or hematoma on hand" 'change spelling
            codearray2(i) = "0MI"

            i = i + 1
            codearray(i) = "gray baby" 'change spelling
            codearray2(i) = "0MJ"

            i = i + 1
            codearray(i) = "obstetric hemorrhage" 'change spelling
            codearray2(i) = "0MK"

            i = i + 1
            codearray(i) = "postpartum hemorrhage" 'change spelling
            codearray2(i) = "0ML"

            i = i + 1
            codearray(i) = "antepartum hemorrhage" 'change spelling
            codearray2(i) = "0MN"

            i = i + 1
            codearray(i) = "iron deficiency anemia" 'change spelling
            codearray2(i) = "0MO"

            i = i + 1
            codearray(i) = "severe anemia" 'change spelling
            codearray2(i) = "0MP"

            i = i + 1
            codearray(i) = "fetus: bowing of the extremities" 'change spelling
            codearray2(i) = "0MQ"

            i = i + 1
            codearray(i) = "blood: hematocrit elevated or high" 'change spelling
            codearray2(i) = "0MR"

            i = i + 1
            codearray(i) = "blood: hematocrit decreased or low" 'change spelling
            codearray2(i) = "0MS"

            i = i + 1
            codearray(i) = "hypocalcemic tetany" 'change spelling
            codearray2(i) = "0MT"

            i = i + 1
            codearray(i) = "overshoot in hemoglobin and hematocrit after red blood cell transfusion" 'change spelling
            codearray2(i) = "0MU"

            i = i + 1
            codearray(i) = "honey-colored crusts" 'change spelling
            codearray2(i) = "0NA"

            i = i + 1
            codearray(i) = "Hemolytic Uremic Syndrome" 'change spelling
            codearray2(i) = "0NB"

            i = i + 1
            codearray(i) = "ischemia in the vertebrobasilar distribution" 'change spelling
            codearray2(i) = "0NC"

            i = i + 1
            codearray(i) = "myelophthisic anemia" 'change spelling
            codearray2(i) = "0ND"

            i = i + 1
            codearray(i) = "hypoxemia of the retina" 'change spelling
            codearray2(i) = "0NE"

            i = i + 1
            codearray(i) = "hypoxemic signs" 'change spelling
            codearray2(i) = "0NF"

            i = i + 1
            codearray(i) = "mild hypoxemia" 'change spelling
            codearray2(i) = "0NG"

            i = i + 1
            codearray(i) = "chronic hemolytic disease" 'change spelling
            codearray2(i) = "0NH"

            i = i + 1
            codearray(i) = "spur cell anemia" 'change spelling
            codearray2(i) = "0NJ"

            i = i + 1
            codearray(i) = "blood: hemoglobin decreased or low" 'change spelling
            codearray2(i) = "0NK"

            i = i + 1
            codearray(i) = "tooth discoloration" 'change spelling
            codearray2(i) = "0NY"
        End If

        ' Writes the last index used back to the shared counter, so the next fill starts at i+1.
        ' CShort raises an OverflowException if i is above 32767. In that case gsavecodesx keeps
        ' its entry value, although the new rows are already in both arrays.
        gsavecodesx = CShort(i)

    End Sub

End Module
