' Fills the shared parallel arrays codearray and codearray2 with pairs of finding text and a short
' code string, and provides three text helpers. loadcodes_4 appends its entries after index
' gsavecodesx, picks one of two spellings for each text from gusaversion, and writes an empty text
' after its last entry. FormatViewSingleSpace turns tab characters into line breaks, and
' FormatForDisplayInTextField turns each "&&Title '" marker plus the text up to the next tab into
' an upper-case heading line. GetTypicalAgeAtPresentation joins two fields of an elements entry
' into a bracketed string. The helpers keep their working values in the private module fields
' declared at the top rather than in locals, so those fields hold whatever the most recent call
' left in them.
Partial Module MainModule1

    ''' <summary>
    ''' Position of the tab found by FormatViewSingleSpace; it becomes 0 once no tab is left in the
    ''' text.
    ''' </summary>
    Private cu As Integer
    ''' <summary>
    ''' Text being rewritten by FormatViewSingleSpace, one tab at a time, and returned as its
    ''' result.
    ''' </summary>
    Private cv As String
    ''' <summary>
    ''' The tab character searched for, set again at the start of every FormatViewSingleSpace call.
    ''' </summary>
    Private cw As String
    ''' <summary>
    ''' Text before the current tab while FormatViewSingleSpace rebuilds cv.
    ''' </summary>
    Private cx As String
    ''' <summary>
    ''' Text after the current tab, up to 100000 characters.
    ''' </summary>
    Private cy As String
    ''' <summary>
    ''' Result built by GetTypicalAgeAtPresentation, reset to empty on each call.
    ''' </summary>
    Private cz As String
    ''' <summary>
    ''' Each field value read from elements by GetTypicalAgeAtPresentation before it is bracketed.
    ''' </summary>
    Private da As String

    ''' <summary>
    ''' When gusaversion is 0 or 1 this appends 154 entries (100 shared ones, 47 from the matching
    ''' spelling block, then 7 more), followed by the end marker. With gsavecodesx = 1000,
    ''' "peripheral oedema" lands at 1001, the first spelling-block entry at 1101, "congenital
    ''' defect" at 1154 and the empty marker at 1155, so both arrays must accept that top index. The
    ''' running index is not written back to gsavecodesx here.
    ''' </summary>
    Sub loadcodes_4()
        Dim x As Short
        ' Each entry increments x before writing, so the slot at gsavecodesx itself is left
        ' untouched and the first entry goes one past it. x is a Short, so the whole range must
        ' stay below 32768.
        x = gsavecodesx
        ' Spelling pieces spliced into the shared entries below. They default to the British forms
        ' and switch only when gusaversion is exactly 1, so any other value, not just 0, keeps the
        ' British forms.
        Dim otumour, oeophagus, oeophageal, oanaemia, obehaviour, odiarrhoea, oedema, oischaemia, odiscolouration As String
        otumour = "tumour"
        oeophagus = "oesophagus"
        oeophageal = "oesophageal"
        oanaemia = "anaemia"
        obehaviour = "behaviour"
        odiarrhoea = "diarrhoea"
        oedema = "oedema"
        oischaemia = "ischaemia"
        odiscolouration = "discolouration"
        If gusaversion = 1 Then
            otumour = "tumor"
            oeophagus = "esophagus"
            oeophageal = "esophageal"
            oanaemia = "anemia"
            obehaviour = "behavior"
            odiarrhoea = "diarrhea"
            oedema = "edema"
            oischaemia = "ischemia"
            odiscolouration = "discoloration"
        End If

        ' Each entry takes three steps: advance x, store the text in codearray, and store its code
        ' in codearray2 at the same index. The two arrays stay aligned only while every text gets
        ' a code at the same x, so add or remove lines in these threes.
        x = x + 1
        codearray(x) = "peripheral " & oedema
        codearray2(x) = "0KT"
        x = x + 1
        codearray(x) = "vasogenic " & oedema
        codearray2(x) = "0KV"
        x = x + 1
        codearray(x) = "optic disc " & oedema
        codearray2(x) = "0KW"
        x = x + 1
        codearray(x) = "persistent or severe " & odiarrhoea
        codearray2(x) = "0H3"
        x = x + 1
        codearray(x) = "alternating " & odiarrhoea & " and constipation"
        codearray2(x) = "0&Y"
        x = x + 1
        codearray(x) = "watery " & odiarrhoea
        codearray2(x) = "0#V"
        x = x + 1
        codearray(x) = "mild " & odiarrhoea
        codearray2(x) = "0JY"
        x = x + 1
        codearray(x) = "blood in " & odiarrhoea
        codearray2(x) = "0L9"
        x = x + 1
        codearray(x) = "explosive watery " & odiarrhoea
        codearray2(x) = "0LA"
        x = x + 1
        codearray(x) = "silly " & obehaviour
        codearray2(x) = "0#N"
        x = x + 1
        codearray(x) = "argumentative " & obehaviour
        codearray2(x) = "0#M"
        x = x + 1
        codearray(x) = "pattern of " & obehaviour
        codearray2(x) = "0#5"
        x = x + 1
        codearray(x) = "compulsive " & obehaviour
        codearray2(x) = "0:5"
        x = x + 1
        codearray(x) = "in infants " & oanaemia
        codearray2(x) = "0#P"
        x = x + 1
        codearray(x) = "pernicious " & oanaemia
        codearray2(x) = "0#9"
        x = x + 1
        codearray(x) = "aplastic " & oanaemia
        codearray2(x) = "0JA"
        x = x + 1
        codearray(x) = "megaloblastic " & oanaemia
        codearray2(x) = "0JG"
        x = x + 1
        codearray(x) = oanaemia & " with reticulocytopenia"
        codearray2(x) = "0KR"
        x = x + 1
        codearray(x) = "adenocarcinoma of the " & oeophagus
        codearray2(x) = "0#C"
        x = x + 1
        codearray(x) = "carcinoma of the " & oeophagus
        codearray2(x) = "0#D"
        x = x + 1
        codearray(x) = "disturbed motility of " & oeophagus
        codearray2(x) = "0#E"
        x = x + 1
        codearray(x) = "veins in " & oeophagus & " enlarged"
        codearray2(x) = "0#K"
        x = x + 1
        codearray(x) = "white plaques in " & oeophagus
        codearray2(x) = "0JP"
        x = x + 1
        codearray(x) = "compression of the " & oeophagus
        codearray2(x) = "0JS"
        x = x + 1
        codearray(x) = "lower " & oeophagus & " outlet narrowed"
        codearray2(x) = "0JT"
        x = x + 1
        codearray(x) = "retention of food in the " & oeophagus
        codearray2(x) = "0~Y"
        x = x + 1
        codearray(x) = oeophagus & " lining unusual"
        codearray2(x) = "0#1"
        x = x + 1
        codearray(x) = "sensation of pressure in lower " & oeophagus
        codearray2(x) = "0~Z"
        x = x + 1
        codearray(x) = "sensation of pressure in lower " & oeophagus & " after eating"
        codearray2(x) = "0#J"
        x = x + 1
        codearray(x) = oeophageal & " ulcer"
        codearray2(x) = "0~X"
        x = x + 1
        codearray(x) = oeophageal & " obstruction"
        codearray2(x) = "0#G"
        x = x + 1
        codearray(x) = oeophageal & " varices"
        codearray2(x) = "0#H"
        x = x + 1
        codearray(x) = "brain cancer or mass or " & otumour
        codearray2(x) = "0HD"
        x = x + 1
        codearray(x) = "bone cancer or mass or " & otumour
        codearray2(x) = "0HE"
        x = x + 1
        codearray(x) = "pancreas cancer or mass or " & otumour
        codearray2(x) = "0HF"
        x = x + 1
        codearray(x) = "gallbladder cancer or mass or " & otumour
        codearray2(x) = "0HG"
        x = x + 1
        codearray(x) = "thymus cancer or mass or " & otumour
        codearray2(x) = "0HH"
        x = x + 1
        ' This text appears twice with different codes ("0HI" here and "096" next). The testis and
        ' thyroid gland entries below repeat in the same way, so a search by text can match two
        ' rows.
        codearray(x) = "breast cancer or mass or " & otumour
        codearray2(x) = "0HI"
        x = x + 1
        codearray(x) = "breast cancer or mass or " & otumour
        codearray2(x) = "096"
        x = x + 1
        codearray(x) = "hypothalamus cancer or mass or " & otumour
        codearray2(x) = "0HJ"
        x = x + 1
        codearray(x) = "intestinal cancer or mass or " & otumour
        codearray2(x) = "0HK"
        x = x + 1
        codearray(x) = "eye cancer or mass or " & otumour
        codearray2(x) = "0HM"
        x = x + 1
        codearray(x) = "blood vessel cancer or mass or " & otumour
        codearray2(x) = "0HN"
        x = x + 1
        codearray(x) = "uterus cancer or mass or " & otumour
        codearray2(x) = "0HO"
        x = x + 1
        codearray(x) = "smooth muscle cancer or mass or " & otumour
        codearray2(x) = "0HP"
        x = x + 1
        codearray(x) = "digestive tract cancer or mass or " & otumour
        codearray2(x) = "0HQ"
        x = x + 1
        codearray(x) = "chest or lung cancer or mass or " & otumour
        codearray2(x) = "0HR"
        x = x + 1
        codearray(x) = "liver cancer or mass or " & otumour
        codearray2(x) = "0HT"
        x = x + 1
        codearray(x) = "ovary cancer or mass or " & otumour
        codearray2(x) = "0HU"
        x = x + 1
        codearray(x) = oeophagus & " cancer or mass or " & otumour
        codearray2(x) = "0HS"
        x = x + 1
        codearray(x) = "bladder cancer or mass or " & otumour
        codearray2(x) = "0HV"
        x = x + 1
        codearray(x) = "kidney cancer or mass or " & otumour
        codearray2(x) = "0HW"
        x = x + 1
        codearray(x) = "lymph node cancer or mass or " & otumour
        codearray2(x) = "0HX"
        x = x + 1
        codearray(x) = "testis cancer or mass or " & otumour
        codearray2(x) = "0HY"
        x = x + 1
        codearray(x) = "testis cancer or mass or " & otumour
        codearray2(x) = "0?4"
        x = x + 1
        codearray(x) = "thyroid gland cancer or mass or " & otumour
        codearray2(x) = "0HZ"
        x = x + 1
        codearray(x) = "thyroid gland cancer or mass or " & otumour
        codearray2(x) = "0*W"
        x = x + 1
        codearray(x) = "pituitary gland cancer or mass or " & otumour
        codearray2(x) = "0KA"
        x = x + 1
        codearray(x) = "parotid gland or minor salivary gland cancer or mass or " & otumour
        codearray2(x) = "0KB"
        x = x + 1
        codearray(x) = "adrenocortical cancer or mass or " & otumour
        codearray2(x) = "0KC"
        x = x + 1
        codearray(x) = "soft tissue cancer or mass or " & otumour
        codearray2(x) = "0KD"
        x = x + 1
        codearray(x) = "parathyroid gland cancer or mass or " & otumour
        codearray2(x) = "0KE"
        x = x + 1
        codearray(x) = "retroperitoneal cancer or mass or " & otumour
        codearray2(x) = "0KF"
        x = x + 1
        codearray(x) = "heart cancer or mass or " & otumour
        codearray2(x) = "0KG"
        x = x + 1
        codearray(x) = "cartiladge cancer or mass or " & otumour
        codearray2(x) = "0KH"
        x = x + 1
        codearray(x) = "neurological symptoms of pituitary gland " & otumour
        codearray2(x) = "0KJ"
        x = x + 1
        codearray(x) = "back cancer or mass or " & otumour
        codearray2(x) = "0KK"
        x = x + 1
        codearray(x) = "histiocytes in " & otumour & " of an organ"
        codearray2(x) = "0KL"
        x = x + 1
        codearray(x) = "extraintestinal desmoid " & otumour
        codearray2(x) = "0KM"
        x = x + 1
        codearray(x) = "x-ray: lesion with central calcified " & otumour & " matrix"
        codearray2(x) = "0KN"
        x = x + 1
        codearray(x) = "peripheral nerve cancer or mass or " & otumour
        codearray2(x) = "0KO"
        x = x + 1
        codearray(x) = "lip cancer or mass or " & otumour
        codearray2(x) = "0KP"
        x = x + 1
        codearray(x) = "spinal cord cancer or mass or " & otumour
        codearray2(x) = "0KY"
        x = x + 1
        codearray(x) = "stomach cancer or mass or " & otumour
        codearray2(x) = "0KZ"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the larynx"
        codearray2(x) = "0LH"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the nasopharynx"
        codearray2(x) = "0LI"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the oral cavity"
        codearray2(x) = "0LJ"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the pharynx"
        codearray2(x) = "0LK"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the throat"
        codearray2(x) = "0LM"
        x = x + 1
        codearray(x) = "pancoast cancer or " & otumour
        codearray2(x) = "0LO"
        x = x + 1
        codearray(x) = "ear cancer or mass or " & otumour
        codearray2(x) = "0LR"
        x = x + 1
        codearray(x) = "pineal gland cancer or mass or " & otumour
        codearray2(x) = "0ME"
        x = x + 1
        codearray(x) = "joint cancer or mass or " & otumour
        codearray2(x) = "0MX"
        x = x + 1
        codearray(x) = "peritoneal " & otumour
        codearray2(x) = "0MY"
        x = x + 1
        codearray(x) = otumour & " of the colon"
        codearray2(x) = "0MZ"
        x = x + 1
        codearray(x) = "cancer or mass or " & otumour & " of the urethra"
        codearray2(x) = "0NI"
        x = x + 1
        codearray(x) = "breath sounds decreased or absent"
        codearray2(x) = "0NL"
        x = x + 1
        codearray(x) = "bile duct cancer or mass or " & otumour
        codearray2(x) = "0NO"
        x = x + 1
        codearray(x) = "cerebral " & oischaemia
        codearray2(x) = "0NP"
        x = x + 1
        codearray(x) = "infantile " & obehaviour & " in the elder person"
        codearray2(x) = "0NQ"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around nipples"
        codearray2(x) = "0NR"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around lips"
        codearray2(x) = "0NS"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around mouth"
        codearray2(x) = "0NT"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around rectum"
        codearray2(x) = "0NU"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around scrotum"
        codearray2(x) = "0NV"
        x = x + 1
        codearray(x) = "bluish-black " & odiscolouration & " around vagina"
        codearray2(x) = "0NW"
        x = x + 1
        codearray(x) = "painful swelling in the " & oeophagus
        codearray2(x) = "0NX"
        x = x + 1
        codearray(x) = "recurrent or persistent chest pain"
        codearray2(x) = "0NZ"
        x = x + 1
        codearray(x) = "ulcer/s in the " & oeophagus
        codearray2(x) = "0OA"
        x = x + 1
        codearray(x) = oeophageal & " strictures"
        codearray2(x) = "0OB"

        ' These entries splice in no pieces, so each spelling is written out whole in two blocks
        ' chosen by gusaversion 0 and 1. Both blocks list the same codes in the same order, which
        ' keeps every code at the same index whichever spelling is loaded. A change to one block
        ' needs the matching change in the other. A gusaversion other than 0 or 1 runs neither
        ' block, so the seven entries after them move 47 slots lower and only 107 entries are
        ' written.
        If gusaversion = 0 Then
            x = x + 1
            codearray(x) = "colour changes of fingers or toes in response to cold or emotion"
            codearray2(x) = "0OC"
            x = x + 1
            codearray(x) = "annular inflammatory skin reaction with thickened edge and atrophic centre"
            codearray2(x) = "0OD"
            x = x + 1
            codearray(x) = "coffee-coloured macules"
            codearray2(x) = "0OF"
            x = x + 1
            codearray(x) = "bronze discolouration of the skin"
            codearray2(x) = "0OG"
            x = x + 1
            codearray(x) = "nocturnal diarrhoea"
            codearray2(x) = "0OH"
            x = x + 1
            codearray(x) = "violaceous discolouration of the eyelids"
            codearray2(x) = "0OI"
            x = x + 1
            codearray(x) = "itchy spot/s in the centre of the back"
            codearray2(x) = "0OJ"
            x = x + 1
            codearray(x) = "body odour"
            codearray2(x) = "0OL"
            x = x + 1
            codearray(x) = "facial discolouration"
            codearray2(x) = "0OM"
            x = x + 1
            codearray(x) = "green-yellow diarrhoea"
            codearray2(x) = "0OO"
            x = x + 1
            codearray(x) = "unusual colour of sweat"
            codearray2(x) = "0OP"
            x = x + 1
            codearray(x) = "earlobe colour unusual"
            codearray2(x) = "0OQ"
            x = x + 1
            codearray(x) = "inappropriate sexual behaviour"
            codearray2(x) = "0OR"
            x = x + 1
            codearray(x) = "pitting oedema of the lowest parts of the body"
            codearray2(x) = "0OT"
            x = x + 1
            codearray(x) = "destructive behaviour"
            codearray2(x) = "0OU"
            x = x + 1
            codearray(x) = "hyperactive behaviour"
            codearray2(x) = "0OV"
            x = x + 1
            codearray(x) = "flesh coloured nodule"
            codearray2(x) = "0OX"
            x = x + 1
            codearray(x) = "multiple groups of tumours on the scalp"
            codearray2(x) = "0OY"
            x = x + 1
            codearray(x) = "rust coloured urine"
            codearray2(x) = "0PA"
            x = x + 1
            codearray(x) = "smoke coloured urine"
            codearray2(x) = "0PB"
            x = x + 1
            codearray(x) = "foetus: bowing of the extremities"
            codearray2(x) = "0PC"
            x = x + 1
            codearray(x) = "obs-us: dilated loops of bowel in the foetus"
            codearray2(x) = "0PD"
            x = x + 1
            codearray(x) = "food or foreign body stuck in the oesophagus or sensation of such"
            codearray2(x) = "0PF"
            x = x + 1
            codearray(x) = "unusual colour of tongue"
            codearray2(x) = "0PG"
            x = x + 1
            codearray(x) = "calcification of elastic fibres in the skin"
            codearray2(x) = "0PH"
            x = x + 1
            codearray(x) = "calcification of elastic fibres in the retina"
            codearray2(x) = "0PI"
            x = x + 1
            codearray(x) = "calcification of elastic fibres in cardiovascular system"
            codearray2(x) = "0PJ"
            x = x + 1
            codearray(x) = "peritoneal tumour"
            codearray2(x) = "100"
            x = x + 1
            codearray(x) = "cancer or mass or tumour of the urinary tract"
            codearray2(x) = "101"
            x = x + 1
            codearray(x) = "black discolouration of the lining of the large intestine"
            codearray2(x) = "102"
            x = x + 1
            codearray(x) = "dark brown discolouration of the lining of the large intestine"
            codearray2(x) = "103"
            x = x + 1
            codearray(x) = "biphasic or triphasic colour change of fingers or toes in response to cold or emotion"
            codearray2(x) = "104"
            x = x + 1
            codearray(x) = "bluish skin discolouration of a digit"
            codearray2(x) = "105"
            x = x + 1
            codearray(x) = "thoughts of suicide or violent behaviour"
            codearray2(x) = "106"
            x = x + 1
            codearray(x) = "obsessive compulsive behaviour"
            codearray2(x) = "107"
            x = x + 1
            codearray(x) = "oesophageal compression"
            codearray2(x) = "109"
            x = x + 1
            codearray(x) = "bizarre behaviour"
            codearray2(x) = "111"
            x = x + 1
            codearray(x) = "oesophageal obstruction"
            codearray2(x) = "112"
            x = x + 1
            codearray(x) = "oesophageal varices"
            codearray2(x) = "113"
            x = x + 1
            codearray(x) = "oesophageal ulceration not responsive to oral steroid therapy"
            codearray2(x) = "114"
            x = x + 1
            codearray(x) = "oesophageal dilation or swollen oesophagus"
            codearray2(x) = "115"
            x = x + 1
            codearray(x) = "blood: excessive oestrogens"
            codearray2(x) = "116"
            x = x + 1
            codearray(x) = "blood: haemoglobin depressed or low"
            codearray2(x) = "117"
            x = x + 1
            codearray(x) = "deviant behaviour"
            codearray2(x) = "118"
            x = x + 1
            ' These two rows differ only in the case of the first letter and carry separate codes.
            codearray(x) = "anaerobic"
            codearray2(x) = "119"
            x = x + 1
            codearray(x) = "Anaerobic"
            codearray2(x) = "120"
            x = x + 1
            codearray(x) = "inflammation of the lining of the oesophagus"
            codearray2(x) = "125"
        End If
        ' Mirror of the block above in the other spelling; its codes and their order must match
        ' that block entry for entry.
        If gusaversion = 1 Then
            x = x + 1
            codearray(x) = "color changes of fingers or toes in response to cold or emotion"
            codearray2(x) = "0OC"
            x = x + 1
            codearray(x) = "annular inflammatory skin reaction with thickened edge and atrophic center"
            codearray2(x) = "0OD"
            x = x + 1
            codearray(x) = "coffee-colored macules"
            codearray2(x) = "0OF"
            x = x + 1
            codearray(x) = "bronze discoloration of the skin"
            codearray2(x) = "0OG"
            x = x + 1
            codearray(x) = "nocturnal diarrhea"
            codearray2(x) = "0OH"
            x = x + 1
            codearray(x) = "violaceous discoloration of the eyelids"
            codearray2(x) = "0OI"
            x = x + 1
            codearray(x) = "itchy spot/s in the center of the back"
            codearray2(x) = "0OJ"
            x = x + 1
            codearray(x) = "body odor"
            codearray2(x) = "0OL"
            x = x + 1
            codearray(x) = "facial discoloration"
            codearray2(x) = "0OM"
            x = x + 1
            codearray(x) = "green-yellow diarrhea"
            codearray2(x) = "0OO"
            x = x + 1
            codearray(x) = "unusual color of sweat"
            codearray2(x) = "0OP"
            x = x + 1
            codearray(x) = "earlobe color unusual"
            codearray2(x) = "0OQ"
            x = x + 1
            codearray(x) = "inappropriate sexual behavior"
            codearray2(x) = "0OR"
            x = x + 1
            codearray(x) = "pitting edema of the lowest parts of the body"
            codearray2(x) = "0OT"
            x = x + 1
            codearray(x) = "destructive behavior"
            codearray2(x) = "0OU"
            x = x + 1
            codearray(x) = "hyperactive behavior"
            codearray2(x) = "0OV"
            x = x + 1
            codearray(x) = "flesh colored nodule"
            codearray2(x) = "0OX"
            x = x + 1
            codearray(x) = "multiple groups of tumors on the scalp"
            codearray2(x) = "0OY"
            x = x + 1
            codearray(x) = "rust colored urine"
            codearray2(x) = "0PA"
            x = x + 1
            codearray(x) = "smoke colored urine"
            codearray2(x) = "0PB"
            x = x + 1
            codearray(x) = "fetus: bowing of the extremities"
            codearray2(x) = "0PC"
            x = x + 1
            codearray(x) = "obs-us: dilated loops of bowel in the fetus"
            codearray2(x) = "0PD"
            x = x + 1
            codearray(x) = "food or foreign body stuck in the esophagus or sensation of such"
            codearray2(x) = "0PF"
            x = x + 1
            codearray(x) = "unusual color of tongue"
            codearray2(x) = "0PG"
            x = x + 1
            codearray(x) = "calcification of elastic fibers in the skin"
            codearray2(x) = "0PH"
            x = x + 1
            codearray(x) = "calcification of elastic fibers in the retina"
            codearray2(x) = "0PI"
            x = x + 1
            codearray(x) = "calcification of elastic fibers in cardiovascular system"
            codearray2(x) = "0PJ"
            x = x + 1
            codearray(x) = "peritoneal tumor"
            codearray2(x) = "100"
            x = x + 1
            codearray(x) = "cancer or mass or tumor of the urinary tract"
            codearray2(x) = "101"
            x = x + 1
            codearray(x) = "black discoloration of the lining of the large intestine"
            codearray2(x) = "102"
            x = x + 1
            codearray(x) = "dark brown discoloration of the lining of the large intestine"
            codearray2(x) = "103"
            x = x + 1
            codearray(x) = "biphasic or triphasic color change of fingers or toes in response to cold or emotion"
            codearray2(x) = "104"
            x = x + 1
            codearray(x) = "bluish skin discoloration of a digit"
            codearray2(x) = "105"
            x = x + 1
            codearray(x) = "thoughts of suicide or violent behavior"
            codearray2(x) = "106"
            x = x + 1
            codearray(x) = "obsessive compulsive behavior"
            codearray2(x) = "107"
            x = x + 1
            codearray(x) = "esophageal compression"
            codearray2(x) = "109"
            x = x + 1
            codearray(x) = "bizarre behavior"
            codearray2(x) = "111"
            x = x + 1
            codearray(x) = "esophageal obstruction"
            codearray2(x) = "112"
            x = x + 1
            codearray(x) = "esophageal varices"
            codearray2(x) = "113"
            x = x + 1
            codearray(x) = "esophageal ulceration not responsive to oral steroid therapy"
            codearray2(x) = "114"
            x = x + 1
            codearray(x) = "esophageal dilation or swollen esophagus"
            codearray2(x) = "115"
            x = x + 1
            codearray(x) = "blood: excessive estrogens"
            codearray2(x) = "116"
            x = x + 1
            codearray(x) = "blood: hemoglobin depressed or low"
            codearray2(x) = "117"
            x = x + 1
            codearray(x) = "deviant behavior"
            codearray2(x) = "118"
            x = x + 1
            codearray(x) = "anerobic"
            codearray2(x) = "119"
            x = x + 1
            codearray(x) = "Anerobic"
            codearray2(x) = "120"
            x = x + 1
            codearray(x) = "inflammation of the lining of the esophagus"
            codearray2(x) = "125"
        End If


        x = x + 1
        ' Same wording as the "101" entry in the spelling blocks, but with a second code; the
        ' spliced otumour gives matching wording for either spelling.
        codearray(x) = "cancer or mass or " & otumour & " of the urinary tract"
        codearray2(x) = "0OE"
        x = x + 1
        codearray(x) = "blood: sedimentation rate elevated or high"
        codearray2(x) = "0OK"
        x = x + 1
        codearray(x) = "common"
        codearray2(x) = "0OS"
        x = x + 1
        codearray(x) = "inflammation of anus or rectum"
        codearray2(x) = "0OZ"
        x = x + 1
        codearray(x) = "sensation of fullness in the neck area"
        ' The code "108" is given to two different texts here, so a search by code can also match
        ' two rows.
        codearray2(x) = "108"
        x = x + 1
        codearray(x) = "feeling about to collapse or loose consciousness"
        codearray2(x) = "108"
        x = x + 1
        codearray(x) = "congenital defect"
        codearray2(x) = "121"


        ' x is left on the last entry, so the empty text goes in the next slot and marks where the
        ' filled entries end. codearray2 at that slot is not written.
        codearray(x + 1) = ""
    End Sub
    ''' <summary>
    ''' Returns temp1 with every tab replaced by vbNewLine and with leading and trailing spaces
    ''' removed. Example: "a" &amp; Chr(9) &amp; "b " gives cx = "a" and cy = "b ", so cv becomes
    ''' "a" &amp; vbNewLine &amp; "b ", and Trim then yields "a" &amp; vbNewLine &amp; "b".
    ''' </summary>
    Public Function FormatViewSingleSpace(ByVal temp1 As String, ByVal charascii As String) As String
        cw = Chr(9)
        cv = temp1
        nl = vbNewLine
        ' InStr is 1-based and returns 0 when no tab is found, and that 0 is what ends the loop.
        cu = InStr(1, temp1, cw)
        Do While cu > 0
            ' Takes the cu - 1 characters before the tab; when the tab is the first character this
            ' is an empty string.
            cx = Mid(cv, 1, cu - 1)
            ' Mid with length 100000 takes the rest of the text after the tab, capped at 100000
            ' characters.
            cy = Mid(cv, cu + 1, 100000)
            cv = cx & nl & cy
            ' The search restarts from the start because each tab is replaced by a line break, so
            ' the loop ends once no tab remains. Text without a tab, including an empty string, is
            ' only trimmed.
            cu = InStr(1, cv, cw)
        Loop
        ' Trim removes only spaces, so a line break made from a trailing tab stays at the end of
        ' the result.
        cv = Trim(cv) ' get rid of last space

        Return (cv)


    End Function
    ''' <summary>
    ''' Replaces each "&amp;&amp;Title '" marker with its title in upper case followed by a line
    ''' break. Example: "A&amp;&amp;Title 'Fever'" &amp; Chr(9) &amp; "body" gives pluc = 2, body =
    ''' "Fever'" &amp; Chr(9) &amp; "body" and a tab at x = 7, so title = "Fever" and the result is
    ''' "AFEVER" &amp; vbNewLine &amp; "body".
    ''' </summary>
    Public Function FormatForDisplayInTextField(ByVal Textis As String) As String
        nl = vbNewLine
        Dim body As String
        Dim title As String
        Dim pluc As Integer
        Dim pass2 As String
        Dim x As Short
        title = ""
        ' The marker is 9 characters long, which is why the body starts at pluc + 9.
        pluc = InStr(Textis, "&&Title '")
        Do While pluc > 0
            pass2 = Mid(Textis, 1, pluc - 1)
            ' Capping body at 32000 characters also keeps the tab position found in it within the
            ' Short range of x.
            body = Mid(Textis, pluc + 9, 32000) ' assume not longer than tgis
            x = InStr(body, Chr(9))
            ' Without a tab, title keeps its earlier value (empty for the first marker) and body
            ' is all the text after the marker.
            If x > 0 Then
                ' Length x - 2 drops both the tab and the character just before it from the title.
                title = Mid(body, 1, x - 2)
                body = Mid(body, x + 1, 32000)
            End If
            ' Each pass removes one marker, so the search that follows always makes progress and
            ' the loop stops once no marker remains.
            Textis = pass2 & UCase(title) & nl & body
            pluc = InStr(Textis, "&&Title '")
        Loop
        Return (Textis)


    End Function
    ''' <summary>
    ''' Returns "(a)" built from field "01" and " (b)" built from field "19" of elements(ptr), each
    ''' only when that field is not empty. Example: "01" = "20-40" and "19" = "rare" give "(20-40)
    ''' (rare)"; with only "19" set the result is " (rare)" with a leading space; with neither set
    ''' it is an empty string.
    ''' </summary>
    Public Function GetTypicalAgeAtPresentation(ByVal ptr As Short) As String
        cz = ""
        ' glikeagefrom is reset to -1 on every call, whatever the two fields hold.
        glikeagefrom = -1
        da = GetFieldFromMain(elements(ptr), "01")
        If da <> "" Then
            cz = "(" & da & ")"
        End If
        da = GetFieldFromMain(elements(ptr), "19")
        If da <> "" Then
            cz = cz & " (" & da & ")"
        End If
        Return (cz)
    End Function
End Module
