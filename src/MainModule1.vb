' Holds the program's shared state as public module-level fields and declares no methods. Because
' a Module's members are implicitly Shared and reachable from any code in the project without
' qualification, each field has one copy per running process, which every form and routine reads
' and writes directly. No field has an initializer, so each starts at its type's default: Nothing
' for String, False for Boolean, and 0 for Short, Integer and Single. Data moves between routines
' when one routine assigns a field and a later one reads it, so the order of those calls decides
' what the reader sees. Several fields have near-identical names or come in numbered series, and
' each is separate storage: writing one never changes another.
Partial Module MainModule1

    ''' <summary>
    ''' Starts as Nothing. VB's &amp; operator and Len treat Nothing as an empty string, so text can
    ''' be appended to it before any first assignment.
    ''' </summary>
    Public ganalysis1history As String

    Public gwordmatched As String

    ''' <summary>
    ''' These four upper-case Booleans all start False and are independent fields, so a maintainer
    ''' must set each one explicitly; none is derived from the others.
    ''' </summary>
    Public I_AM As Boolean

    Public I_AM_AWAKE As Boolean

    Public I_AM_ABLE_TO_DO As Boolean

    Public I_UNDERSTAND_HOW As Boolean

    Public gnoircsatisfiesallsymptoms As Boolean

    Public gsuggestcategory1 As String

    Public gneedtodoanalysisagain As Boolean

    Public gClarifyInquiryQuestions As Boolean

    Public gfchestsevere As Boolean

    Public greturnfromdownload As String

    Public greturncontroltoanalysis1 As Boolean

    Public gcompulsorymessage As Boolean

    ''' <summary>
    ''' This is an Integer, so under VB's default overflow checking, counting up past 2,147,483,647
    ''' raises an OverflowException instead of wrapping.
    ''' </summary>
    Public gnumberofactattempts As Integer
    Public gtraceillnessname As String
    ''' <summary>
    ''' A Single keeps only about 7 significant digits, so a value saved here and compared with =
    ''' against a Double or Decimal source can differ in the last places.
    ''' </summary>
    Public gprevioussaveitsingle As Single

    Public gcurrententryname As String
    Public gfemaleoutsidechildbearingage As Boolean

    ''' <summary>
    ''' Stored as text, so comparing it to another String compares characters and not amounts. With
    ''' binary comparison, "9" &gt; "10" is True because "9" sorts after "1". Convert with CInt or
    ''' Val before doing arithmetic or range tests.
    ''' </summary>
    Public gpatientage As String
    Public gbraininquiryshowfirsttime As Boolean
    Public gbraininquiryshowinquiryheight As Integer

    Public guserandompick1 As Boolean

    Public gIRCaneurysm As String

    Public gIRCtumor As String
    Public gIRCdemyelination As String
    Public gIRCmigraine As String
    Public gIRCdiseaseprocess As String
    Public gIRCpsychiatric As String

    ''' <summary>
    ''' This is distinct from numberofwords, declared further down. Short is a value type, so
    ''' copying one into the other takes a snapshot that later changes to the source do not follow.
    ''' </summary>
    Public savenumberofwords As Short
    Public translatedillnessname As String
    Public gmessagefromrules As Boolean
    ''' <summary>
    ''' This is a Short, while gentriesinmaindatabase is an Integer. Moving an Integer above 32,767
    ''' into this field fails with an OverflowException during the narrowing conversion.
    ''' </summary>
    Public gmaxmaindatabaseentries As Short
    Public gsavedatankcaption As String
    Public glisadecidemessage As Boolean
    Public ganalysis1especially As String
    Public gconclusivesymps As String
    Public gconclusivesymps2 As String
    Public gincludetoxicity As Boolean

    ''' <summary>
    ''' Each analysis sets this from gfemaleoutsidechildbearingage (CheckBox1), the age and the
    ''' patient flags; RejectPattern reads it.
    ''' </summary>
    Public gpatientoutsidechildbearingage As Boolean

    Public gnumberofprobsused As Short
    Public gcurrentillnessname As String
    Public ghighlevelpattern As String
    ''' <summary>
    ''' Compared with guseprobability, a Single, this Integer is widened to Single first. For
    ''' example, a value of 1 against 0.5 compares as 1.0 &gt; 0.5.
    ''' </summary>
    Public gminimumprobability As Integer
    Public gappearscardiovacular As Boolean
    Public gsearchedonlist As String
    Public gdownloadsite As String
    Public gcategoryviewactive As Boolean
    Public gelementsininquiry As Short
    Public ginstalledcomputername As String
    Public guseprobability As Single
    Public gignoresimglematches As Boolean
    Public gwebbrowseranalysis1infullmode As Boolean
    Public gaddtodisplayname As String
    ''' <summary>
    ''' This year is held as a String, while ginstalyear is a Short, so moving values between them
    ''' needs CStr or CShort. A non-numeric string makes CShort throw an InvalidCastException.
    ''' </summary>
    Public glastactivationcodeinputyear As String
    Public ginstalledoncomputername As String
    Public gbrowserstopbutton As Boolean
    Public gentryfrom As String
    Public gbrainwarningmessage As Boolean
    Public gconversationsactive As Boolean
    Public gdevelopmentmodesuppressanalysis1messages As Boolean
    Public gdownloadfinished As Boolean
    Public gtrialmodemessageshown As Boolean
    Public gtrialmodehistorymessageshown As Boolean
    Public gdisclaimneractive As Boolean
    Public gdatabankactive As Boolean
    Public ghistrialmessage As Boolean
    Public ghistmessageshown As Boolean
    Public gbrainpresactive As Boolean
    Public gpresentationactive As Boolean
    Public glastmissingpicture As String
    Public gcontinuetrialoptionset As Boolean
    Public gmonthlastactivationcodeinput As String
    ''' <summary>
    ''' This field is separate from glastactivationcodeinputyear and from
    ''' gmonthlastactivationcodeinput; nothing here keeps them in step.
    ''' </summary>
    Public gyearlastactivationcodeinput As String

    Public gtotalnumberoflabs As Integer
    Public gopensaveactive As Boolean
    Public gdiseaselistactive As Boolean
    Public gdiseaseentryactivated As Boolean
    Public ganalysis1active As Boolean
    Public gform1active As Boolean
    Public grashesactive As Boolean
    Public ganalysis2active As Boolean
    Public ginstallationactive As Boolean
    Public gchangesizeforA4printing As Boolean
    Public gselectedsymptom As String
    Public gcurrentfocusedkeyword As String
    Public gespeciallyrelevantitemsthatapply As Integer
    ''' <summary>
    ''' This field, gcomputername, ginstalledcomputername and ginstalledoncomputername are four
    ''' separate Strings. Code that reads one does not see assignments made to the others.
    ''' </summary>
    Public computername As String
    Public gentriesshortlisted As Boolean
    Public gdatabasesloaded As Boolean
    Public gconnectedtointernet As Boolean
    Public gstartpageurl As String
    Public gbrowserfilemodified As Boolean
    Public gwantedurl As String
    Public gentrytobrowserfromdisease As Boolean
    Public gmessageboxshown As Boolean
    Public gtrialversiononly As Boolean
    Public gtimermessagedisplayed As Boolean

    Public gsortbymatches As Boolean
    Public gsymptomgrouppattern As String
    Public gmaxdescode As Integer
    ''' <summary>
    ''' This Integer can count beyond what the Short fields elsewhere in the module can index; a
    ''' Short pointer stops at 32,767.
    ''' </summary>
    Public gentriesinmaindatabase As Integer
    Public ginputboxcancel As Boolean
    Public ginputboxvalue As String
    Public ginputboxmessage As String
    Public gallowmessages As Boolean
    Public ginformformmsg As String
    Public gpatienthistoryfrompatientdata As String
    Public gpatientnamefrompatientdata As String

    Public fieldvalue As String

    Public gtrialsampleinquiry As Boolean
    ''' <summary>
    ''' A running Single total loses small additions once it grows large. At 16,777,216, adding 1
    ''' leaves the value unchanged, so long accumulations drift from the exact sum.
    ''' </summary>
    Public gtotaloftracesingles As Single
    Public gsaverequiredor As String
    Public gsaverequiredand As String

    Public gparmrecord As String
    Public gparmname As String
    Public gparmrecordchosen As String

    ''' <summary>
    ''' VBFixedString(60) only affects VB file I/O such as FileGet and FilePut, which read and write
    ''' exactly 60 characters, padding with spaces or truncating. In memory the field can still hold
    ''' a string of any length.
    ''' </summary>
    <VBFixedString(60)> Public gfixedlengthstring As String

    Public gactivatedcorrectly As Boolean

    Public gvalidactivationcode As Boolean

    Public gsymptomfinderactive As Boolean
    Public gsavetex22catlist As String
    Public gcopyrightrecord As String
    Public guniquecode As String

    Public greadtimesused As String
    Public gupdatedlist As Boolean

    Public gcurrenturl As String

    Public gwindowdisplaystate As String

    Public gpicfilename As String

    Public gimageloaded As Boolean

    Public gtitleweb1 As String
    Public gtrial100message As Boolean
    Public gstandardlist As Boolean
    Public ganalysis1done As Boolean
    Public greportavailable As Boolean
    Public gpatientdatanewvisit As Boolean

    Public gpatientdatanewpatient As Boolean
    Public gconversationcode As String
    Public BrainAnalysisLoaded As Boolean
    Public gnewurl As String
    Public gfabdomen As Boolean

    Public gfbreathing As Boolean

    Public gfchest As Boolean

    Public gfcough As Boolean

    Public gfdiarrhea As Boolean

    Public gffever As Boolean

    Public gfheadache As Boolean

    Public gfjoint As Boolean

    Public gftingling As Boolean

    Public gfradiating As Boolean

    Public gfrash As Boolean

    Public gfswell As Boolean
    Public gfvomiting As Boolean

    Public gfvision As Boolean

    Public gfbreast As Boolean

    Public gfecg As Boolean

    Public gfurinary As Boolean

    Public gftremble As Boolean

    Public gfanxiety As Boolean

    Public gfbehave As Boolean
    Public gfgait As Boolean
    Public gfitch As Boolean
    Public gfmusclespasm As Boolean

    Public gfmuscleweakness As Boolean

    Public gfmusclewasting As Boolean

    Public gfmusclestiffness As Boolean

    Public gfvulva As Boolean
    Public gfabdomenmeals As Boolean

    Public grejectreason As String
    Public gundoactive As Boolean
    Public gfirstentryform1 As Boolean

    Public gpicturepresent As Boolean
    ''' <summary>
    ''' As a Short, this field can address at most index 32,767. Negative values are also
    ''' representable, so readers that use it as an index must guard the lower bound as well as the
    ''' upper.
    ''' </summary>
    Public gcurrentpictureptr As Short
    Public ghistoryinbigoneflag As Boolean

    Public gtexttoscanforreference As String
    Public greferenceterm As String

    Public greferenceexists As Boolean
    Public gemailaddress As String
    Public gmax20brainresultstolist As Boolean

    ''' <summary>
    ''' This is a separate Short from gsavea1ptr. Assigning between the two copies the number, so
    ''' the saved value stays fixed while the original moves.
    ''' </summary>
    Public savegsavea1ptr As Short
    ''' <summary>
    ''' This is paired by name with glastselectedsptr, but it is independent storage. It restores
    ''' the other only when code copies it back.
    ''' </summary>
    Public saveglastselectedsptr As Short
    Public gcurrentrulesptr As Short
    Public grulemodified As Boolean
    Public gusenetdirectory As String

    Public checkbox As Short

    ''' <summary>
    ''' These are thirteen separate Short fields, not an array, so they cannot be looped over by
    ''' index. Each reader or writer must name the specific field, and adding a fourteenth means
    ''' declaring a new field.
    ''' </summary>
    Public f1illnumber1 As Short
    Public f1illnumber2 As Short
    Public f1illnumber3 As Short
    Public f1illnumber4 As Short
    Public f1illnumber5 As Short
    Public f1illnumber6 As Short
    Public f1illnumber7 As Short
    Public f1illnumber8 As Short
    Public f1illnumber9 As Short
    Public f1illnumber10 As Short
    Public f1illnumber11 As Short
    Public f1illnumber12 As Short
    Public f1illnumber13 As Short

    Public mainpointer As Short
    Public maxpatterns As Short

    Public patternpointer As Short

    Public newstring As String
    ''' <summary>
    ''' This field starts at 0. As a Short it overflows on passing 32,767 rather than wrapping.
    ''' </summary>
    Public numberofwords As Short
    Public patientage As String

    Public userptr As Short
    Public selectedfile As String
    Public lastpointer1 As Short
    Public gbeginat As Short
    ''' <summary>
    ''' temp1, tempa and savetext are module-wide, so any routine that writes them overwrites what
    ''' another routine left there; their contents are only meaningful right after the writing
    ''' routine runs.
    ''' </summary>
    Public temp1 As String
    Public tempa As String
    Public savetext As String
    Public tempptr As Short
    Public globalchecksep As Short
    Public decisionlog2ptr As Short

    Public logmsg As String
    Public gsavecodesx As Short
    Public goriginalinquiry As String

    Public gform11copy As String

    Public gsaveselectedfile As String

    ''' <summary>
    ''' Several Short fields here may be tested directly in an If statement. In that case VB treats
    ''' any nonzero value as True, and assigning True into a Short stores -1, not 1.
    ''' </summary>
    Public gpool2loaded As Short

    Public gmaxwords As Short
    Public grulefileopen As Short
    Public glastdecisionlaw As Short

    Public guseuserrules As Boolean

    Public gtrialversion As String

    Public medicationfileopened As Short

    Public gspecupdated As Short

    Public gform9findnext As Short
    Public gform9findword As String
    Public gdiagcarryacross As String
    ''' <summary>
    ''' The globalsavetemp fields are separate Strings that all start as Nothing. The numbering has
    ''' gaps, with no field between 4 and 23.
    ''' </summary>
    Public globalsavetemp1 As String
    Public globalsavetemp2 As String
    Public globalsavetemp3 As String
    Public globalsavetemp4 As String
    Public globalsavetemp23 As String

    Public gactivated As Boolean
    Public gdevelopmentmode As Boolean
    Public gform9help As Short
    Public gsavesearchtext As String
    Public gexplanation As String

    Public symptomsfileopened As Short
    Public versionnumber As String

    Public gshowpicture As String
    Public gpicturestring As String
    Public gxlateddesc As String
    Public gitemstring As String

    ''' <summary>
    ''' This Short is independent of gmaxdescode, which is an Integer. Assigning gmaxdescode here
    ''' throws an OverflowException once it exceeds 32,767.
    ''' </summary>
    Public maxdescode As Short
    Public gparmmednameptr As Short
    Public gmaxsymptomsinlist As Short

    Public gcurrentpicture As String
    Public ginstmsg As Short

    Public gdirandpath As String

    Public gcompileread As Boolean
    Public gerror As String
    Public guptr As Short
    Public gmessage As String
    Public gdrivetouse As String
    Public gcompmessage As Short
    Public gstop As Short

    Public ghelpnext As Short
    Public ghelprecord As Short
    Public ghelpupdated As Short
    Public gsavea1ptr As Short
    Public gsavedinquiry As String
    Public ginstalcode As String

    ''' <summary>
    ''' This is an Integer, unlike most pointer-like fields in this module, which are Short, so it
    ''' holds values beyond 32,767 without overflow.
    ''' </summary>
    Public glastoffeset As Integer

    Public gfromsql As String
    Public gfromsq2 As String

    Public gcurkeyword As String

    ''' <summary>
    ''' Held as a String like gpatientage and patientage, so comparisons among these three are
    ''' textual unless converted first.
    ''' </summary>
    Public gpatagenum As String
    Public gworksheet As String
    Public gdbatoopenname As String
    Public gprevnextbutton As Short
    Public gactualterm As String
    Public gcallfromanal1 As Short
    Public glastselectedsptr As Short

    Public gwantdoctitle As String
    Public gconvtitle As String
    Public gconvparameter As Short
    Public gbackfromform18 As Short
    Public gconvupdatedflag As Short
    Public gonechoiceonly As Short
    Public ghelpuseasis As Short
    Public gcurtestpname As String
    Public gconfigchangeflag As Short
    Public grandom1 As Short
    Public gcurrentrecord As Short
    Public ginstalldate As String

    Public ghelp0on As Short
    Public ghelp1on As Short
    Public ghelplabfirstmsgshown As Boolean
    Public ghelpenabled As Boolean
    Public gform1helpmegshown As Boolean
    Public goriginalucode As String
    Public ghelpanalysis1afteranalysisshown As Boolean
    Public gnewinston As Short
    Public gfirsttime As Short
    Public gmaindbaloaded As Short
    Public ggeneraltitle As String
    Public gactiveversionflag As Short
    Public gusedbaname As String
    Public gdisorderdeleted As Short
    Public gmaintmaincurptr As Short
    Public gmaintmainfieldname As String
    Public gmaintilldesc As String
    Public gmaintillpat As String
    Public gmaintilldiag As String
    Public gmaintilltreat As String
    Public gmaintillarticles As String
    Public gmaintincidence As String
    Public gmaintsynonyms As String
    Public gmaintilldrugs As String
    Public gmaintillcauses As String
    Public gmainttypical As String
    Public gmaintdifferential As String
    Public gmaintnewentry As Boolean
    Public gsavedescription As String
    Public gnameconversation As String
    Public gterminateconversationflag As Short
    Public ghelpcalled As Short
    Public gallowquestions As Boolean
    Public gpicturepointer As Short
    Public gpatrecsupdated As Short
    ''' <summary>
    ''' These six option strings start as Nothing. A reader cannot tell an unset option from one
    ''' deliberately assigned Nothing.
    ''' </summary>
    Public gpassto12option1 As String
    Public gpassto12option2 As String
    Public gpassto12option3 As String

    Public gpassto12option4 As String

    Public gpassto12option5 As String

    Public gpassto12option6 As String
    Public greturnfrom12 As String

    ''' <summary>
    ''' These are twelve numbered String fields, read and written individually by name. Their order
    ''' is fixed only by their names.
    ''' </summary>
    Public gpatsfield1 As String
    Public gpatsfield2 As String
    Public gpatsfield3 As String
    Public gpatsfield4 As String
    Public gpatsfield5 As String
    Public gpatsfield6 As String
    Public gpatsfield7 As String
    Public gpatsfield8 As String
    Public gpatsfield9 As String
    Public gpatsfield10 As String
    Public gpatsfield11 As String
    Public gpatsfield12 As String
    Public gsaveptr1 As Short

    Public gptr As Short
    Public gstring As String
    Public gflag As Short
    ''' <summary>
    ''' aprt and bptr are Integers, while gptr and gsaveptr1 are Shorts. Copying aprt or bptr into a
    ''' Short field overflows above 32,767.
    ''' </summary>
    Public aprt As Integer
    Public bptr As Integer
    Public vscroll1flag As Short

    Public gmaindbaname As String

    Public gsymptomsfilename As String
    Public gorganname As String

    Public gextrrareignoredflag As Short

    ''' <summary>
    ''' A four-digit year fits in a Short. Arithmetic that combines year and month, such as year *
    ''' 12 + month, exceeds 32,767 and throws unless it is first widened to Integer.
    ''' </summary>
    Public ginstalyear As Short
    Public ginstalmonth As Short
    Public gactiveflagduplicate As Short
    Public gnewinstallation As Short
    Public gactivationcodeinput As String
    Public ginstalfailed As Short
    Public gsetupfileexists As Boolean

    Public g5GLCode As String

    Public gconversationsloaded As Boolean

    ''' <summary>
    ''' These patient Booleans are independent; nothing in the declarations stops two conflicting
    ''' flags from both being True at once.
    ''' </summary>
    Public gpatientisondialysis As Boolean
    Public gpatientisaman As Boolean
    Public gpatientisawoman As Boolean
    Public gpatientiselderly As Boolean
    Public gpatientisachild As Boolean
    Public gpatientisababy As Boolean
    Public gpatientisaneonate As Boolean

    Public gpatientispregnant As Boolean
    Public gpatientisdiabetic As Boolean
    Public gpatienthasreducedimmunity As Boolean
    Public gpossiblydrugreaction As Boolean
    Public gcouldbeabite As Boolean
    Public gsuddenonset As Boolean
    Public tempboolean As Boolean
    Public gignoreextextrare As Boolean
    Public gbestpossiblemeasure As Integer

    Public glisamsgaskyesorno As Boolean
    Public glisamsgreplyis As String
    Public glisamsgquestion As String
    Public glisamsginformifyes As String

    Public gmaintenancemode As Boolean
    Public galreadydsiplayedmodal As Boolean
    Public gcountry As String
    Public gusualpresenting As String
    Public grequiredmatches As String

    Public gbrainanalhelp As Integer
    Public greturnfromothersymptoms As Boolean
    Public gshowothersymptomsdisplay As Boolean
    ''' <summary>
    ''' A Single counter is exact for whole numbers only up to 16,777,216. Past that, adding 1 has
    ''' no effect, so the counter stops advancing.
    ''' </summary>
    Public progcounter As Single
    Public gdonotrejectentry As Boolean
    Public gpatienttypeis As String
    Public gcurrentactivelist As String
    Public gsecurityvariable As String
    Public gcomputername As String
    Public gclientname As String
    Public gaddedtochart As Boolean
    Public gnumbertouseinchartdesign As Short

    Public gequateskinthings As Boolean
    Public ganalysedskininquiry As Boolean
    Public grecentsurgery As Boolean
    Public gactivecharacterone As String

    Public gtranslatedpattern As String
    Public gfirstactivation As Short
    Public gnewsymptomsadded As Boolean
    Public gsellistbuilt As Boolean
    Public gindicativesymptompresent As String

    Public gfor64bit As Boolean
    Public ganalysis12flag As Boolean
    Public gsavecategory As String
    Public gdatabankhalfview As Boolean
    Public gdatabankdatabasename As String
    Public gfilename As String
    Public gsearchison As Boolean
    Public gsearchloop As Short
    Public gshowhelpmessage As Boolean

    ''' <summary>
    ''' Both bounds are Short and start at 0, so until they are assigned they describe an empty span
    ''' from 0 to 0.
    ''' </summary>
    Public glikeagefrom As Short
    Public glikeageto As Short
    Public gkeysymptom1 As String
    Public gkeysymptom2 As String
    Public gkeysymptom3 As String
    Public gkeysymptom4 As String
    Public gkeysymptom5 As String
    ''' <summary>
    ''' Each uncoded field sits beside its numbered counterpart, gkeysymptom1 to 5. Updating one of
    ''' a pair leaves the other as it was.
    ''' </summary>
    Public gkeysymptom1uncoded As String
    Public gkeysymptom2uncoded As String
    Public gkeysymptom3uncoded As String
    Public gkeysymptom4uncoded As String
    Public gkeysymptom5uncoded As String
    Public gcombinedfield As String
    Public gdatabaseupdated As Boolean

    Public gsaverelevant As String
    Public gsaveconlabs As String
    Public gmaintlegals As String
    Public gclickedinfield As String
    Public gmaintincdetails As String
    Public gdiseaseentrylistbuilt As Boolean
    Public gdiseaseentrysellistbuilt As Boolean
    Public gfocuson As String
    Public gcursorposition As Short
    ''' <summary>
    ''' These five numbered String fields are separate storage. Shifting a value from one slot to
    ''' the next needs explicit assignments in order, or a later slot is overwritten before it is
    ''' moved.
    ''' </summary>
    Public gbestcategory1 As String
    Public gbestcategory2 As String
    Public gbestcategory3 As String
    Public gbestcategory4 As String
    Public gbestcategory5 As String
    Public ganalaysis2allmatched As String
    Public gstatnewsympsdone As Boolean
    Public ghigherlevelpattern01 As String
    Public gspecificcountryregions As String
    ''' <summary>
    ''' These eight numbered Strings are distinct from gpatsfield1 to 12 and from the gparm fields;
    ''' similar names do not mean shared storage.
    ''' </summary>
    Public gfield1 As String
    Public gfield2 As String
    Public gfield3 As String
    Public gfield4 As String
    Public gfield5 As String
    Public gfield6 As String
    Public gfield7 As String
    Public gfield8 As String

    Public gimage As String
    Public gtextareaenlarged As Boolean
    Public gcurrentquestion As Short
    Public gcurrentanswer As String
    Public grestofactivity As String
    Public gkeydownprocessing As Boolean
    Public gborderstyle As Boolean
    Public gentrypointer As Short
    Public gsavecurptr As Short
    ''' <summary>
    ''' In VB, adding two Short values yields a Short. So if counts like these are summed into
    ''' gtotalmatchedentries, 20000 + 20000 raises an OverflowException during the addition itself
    ''' unless the operands are widened first.
    ''' </summary>
    Public gtumentries As Short
    Public ganeentries As Short
    Public gbleentries As Short
    Public gmigentries As Short
    Public ginfentries As Short
    Public gothentries As Short
    Public gpsyentries As Short
    Public gtotalmatchedentries As Short
    Public glongestsetsize As Short
    Public glongestsetname As String
    Public gcurrentlist As String
    Public gtumorsymptoms As String
    Public ganeurysmsymptoms As String
    Public gTIAsymptoms As String
    Public gbleedingsymptoms As String
    Public gdiseaseprocesssymptoms As String

    Public gimmuneprocesssymptoms As String
    Public ginfectionsymptoms As String
    ''' <summary>
    ''' A Single, so fractional values can be stored. Equality tests against decimal literals such
    ''' as 0.1 may fail because of binary rounding.
    ''' </summary>
    Public gircuncertainty As Single
    ''' <summary>
    ''' These pattern Strings all start as Nothing. Code that uses them with InStr or Like must cope
    ''' with the unassigned state until each one is set.
    ''' </summary>
    Public gpatterntumour As String
    Public gpatternmigraine As String
    Public gpatternaneurysm As String
    Public gpatterninfection As String
    Public gpatterndisease As String
    Public gpatternimmune As String
    Public gpatternbleeding As String
    Public gpatternTIA As String
    Public gpatternpsychiatric As String
End Module
