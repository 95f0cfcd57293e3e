' Turns the ticks on a rash checklist into one delimited parameter string, hands control to an
' open dialog, then ticks boxes again from whichever record the program points at afterwards. The
' first half writes each ticked box into the shared gparmrecord as a Chr(1)-led entry: a
' two-character key followed by one value letter. After OpenSave.ShowDialog returns and
' Command4_Click has run, the second half reads guserdata(gcurrentrecord) through
' GetFieldFromUserData using the same keys. Both halves depend on the shared values gparmrecord,
' gparmname, guserdata and gcurrentrecord, so the order of steps inside the handler matters.
' Option Strict Off permits late binding and implicit narrowing conversions here, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Partial Friend Class Rashes
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Runs in a fixed sequence: build gparmrecord from the current box states, clear gparmname,
	''' close the record with a final separator, show OpenSave modally, run Command4_Click, then
	''' tick boxes from the fields of guserdata(gcurrentrecord). Every box state is read before any
	''' box is changed, so the string reflects the form as it stood when the menu item was clicked.
	''' Reading starts only after both the dialog and Command4_Click have finished, so the record
	''' loaded is whichever one gcurrentrecord names at that moment.
	''' </summary>
	Sub mnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOpen.Click
		' Starting from an empty string keeps entries from an earlier click out of this record.
		' Without it, a second open would carry the previous ticks in front of the new ones.
		gparmrecord = ""
		' Each ticked box adds Chr(1), then its key and value, in the fixed order of these tests.
		' For example, with only child and fever ticked, the finished string is Chr(1) & "09C" &
		' Chr(1) & "8xY" & Chr(1), nine characters in all.
		If child.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "09C"
		End If 
		' The four patient-group boxes each carry their own letter instead of Y. Key 11 is written
		' with P here, and the load half accepts only that same P for key 11.
		If pregnant.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "11P"
		End If 
		If elderly.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "12E"
		End If 
		' Key 21 breaks the short run of group keys (09, 11, 12, 21), and its value letter is A.
		If adolescent.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "21A"
		End If 
		' From here on, every finding is written with the value Y. The keys run from 60 up to 89,
		' then 8a to 8z, then 7a to 7k. An unticked box adds nothing, so an absent key, not a
		' different letter, is what marks a box as clear.
		If skinchanges.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "60Y"
		End If 
		If crackedskin.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "61Y"
		End If 
		If dryskin.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "62Y"
		End If 
		If skinflaking.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "63Y"
		End If 
		If peeling.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "64Y"
		End If 
		If scales.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "65Y"
		End If 
		If widespread.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "66Y"
		End If 
		If spreadtrunktohead.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "67Y"
		End If 
		If spreadingheadtotrunk.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "68Y"
		End If 
		If rashclearing.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "69Y"
		End If 
		' The body-site boxes start at key 70 and continue numerically, one key per box in the
		' order tested.
		If scalp.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "70Y"
		End If 
		If face.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "71Y"
		End If 
		If ears.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "72Y"
		End If 
		If mouth.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "73Y"
		End If 
		If tongue.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "74Y"
		End If 
		If chest.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "75Y"
		End If 
		If breast.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "76Y"
		End If 
		If abdomen.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "77Y"
		End If 
		If genitals.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "78Y"
		End If 
		If legs.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "79Y"
		End If 
		' Key 80 follows 79 directly, and the all-digit keys continue numerically through 89 on
		' thighs.
		If neck.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "80Y"
		End If 
		If shoulders.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "81Y"
		End If 
		If arms.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "82Y"
		End If 
		If elbow.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "83Y"
		End If 
		If hands.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "84Y"
		End If 
		If palms.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "85Y"
		End If 
		If knuckles.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "86Y"
		End If 
		If fingers.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "87Y"
		End If 
		If buttocks.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "88Y"
		End If 
		If thighs.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "89Y"
		End If 
		' Once the second digit passes 9, the key keeps its leading 8 and moves on to lowercase
		' letters. So knee gets 8a and foot 8b, up to itching at 8z, which gives twenty-six more
		' boxes without lengthening the key.
		If knee.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8aY"
		End If 
		If foot.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8bY"
		End If 
		If soles.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8cY"
		End If 
		If toes.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8dY"
		End If 
		If acne.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8eY"
		End If 
		If blisters.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8fY"
		End If 
		If bullae.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8gY"
		End If 
		If macules.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8hY"
		End If 
		If papules.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8iY"
		End If 
		If petechiae.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8jY"
		End If 
		If plaques.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8kY"
		End If 
		If pustules.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8lY"
		End If 
		If spots.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8mY"
		End If 
		If blackdark.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8nY"
		End If 
		If pinkspots.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8oY"
		End If 
		If redpurple.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8pY"
		End If 
		If ulcer.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8qY"
		End If 
		If vesicles.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8rY"
		End If 
		If wart.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8sY"
		End If 
		If whitepatch.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8tY"
		End If 
		' The combined lesion types take 8u, 8v and 8w, continuing the same lowercase sequence.
		If maculopapular.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8uY"
		End If 
		If papulopustular.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8vY"
		End If 
		If papulovesicular.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8wY"
		End If 
		If fever.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8xY"
		End If 
		If headaches.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8yY"
		End If 
		If itching.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "8zY"
		End If 
		' After 8z, the leading character drops to 7 and the letters restart at a, giving
		' jointpain 7a through yellownose 7k. These keys cannot collide with 70 to 79, because
		' their second character is a letter.
		If jointpain.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7aY"
		End If 
		If malaise.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7bY"
		End If 
		If nodes.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7cY"
		End If 
		If blanches.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7dY"
		End If 
		If bullseye.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7eY"
		End If 
		If linear.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7fY"
		End If 
		If elevated.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7gY"
		End If 
		If enlarging.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7hY"
		End If 
		If lumps.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7iY"
		End If 
		If weals.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7jY"
		End If 
		' Key 7k is the last entry appended. Any new box needs a two-character key not used above,
		' and the same key in the load half, since each entry written here is exactly a
		' two-character key plus a one-letter value.
		If yellownose.CheckState = System.Windows.Forms.CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "7kY"
		End If 
		' gparmname is emptied at the same point, so no name from an earlier call remains in it
		' while the dialog is open.
		gparmname = ""
		' The closing separator leaves every entry with Chr(1) on both sides. With no boxes
		' ticked, the whole record is this single Chr(1), so gparmrecord is never an empty string
		' when the dialog opens.
		gparmrecord = gparmrecord & Chr(1)
		' ShowDialog is modal, so the handler waits here until OpenSave is closed, and the lines
		' below run only afterwards. Both shared values are fully set before the dialog opens.
		OpenSave.ShowDialog()
		' Command4_Click is called directly, with the Command4 control as sender and a fresh
		' EventArgs. It completes before any field is read below.
		Command4_Click(Command4, New System.EventArgs())
		' Each field is looked up by the same two-character key that the save half writes. A box
		' is ticked only when the returned value is the exact letter written for it: "C", "P", "E" and
		' "A" for the patient groups and "Y" for everything else. Any other returned value leaves
		' the box as it is. Each key here must match its save-side key exactly, or that box will
		' not come back ticked.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "09") = "C" Then
			' Only Checked is ever assigned in this half, never Unchecked, so this half by itself
			' cannot clear a tick.
			child.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' The pregnant box is read back under key 11 with P, the same pair written for it when the
		' record was built.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "11") = "P" Then
			pregnant.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "12") = "E" Then
			elderly.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' Key 21 pairs with A for adolescent. A field holding Y under 21 would not tick the box,
		' because the test is for A only.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "21") = "A" Then
			adolescent.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' Every comparison from here on is against Y, matching the Y written for each finding in
		' the save half.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "60") = "Y" Then
			skinchanges.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "61") = "Y" Then
			crackedskin.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "62") = "Y" Then
			dryskin.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "63") = "Y" Then
			skinflaking.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "64") = "Y" Then
			peeling.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "65") = "Y" Then
			scales.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "66") = "Y" Then
			widespread.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "67") = "Y" Then
			spreadtrunktohead.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "68") = "Y" Then
			spreadingheadtotrunk.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "69") = "Y" Then
			rashclearing.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "70") = "Y" Then
			scalp.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "71") = "Y" Then
			face.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "72") = "Y" Then
			ears.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "73") = "Y" Then
			mouth.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "74") = "Y" Then
			tongue.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "75") = "Y" Then
			chest.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "76") = "Y" Then
			breast.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "77") = "Y" Then
			abdomen.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "78") = "Y" Then
			genitals.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "79") = "Y" Then
			legs.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' GetFieldFromUserData is called 71 times with the same guserdata(gcurrentrecord)
		' argument, once per box, each time with a different key.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "80") = "Y" Then
			neck.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "81") = "Y" Then
			shoulders.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "82") = "Y" Then
			arms.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "83") = "Y" Then
			elbow.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "84") = "Y" Then
			hands.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "85") = "Y" Then
			palms.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "86") = "Y" Then
			knuckles.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "87") = "Y" Then
			fingers.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "88") = "Y" Then
			buttocks.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "89") = "Y" Then
			thighs.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' Here 8a stays paired with knee, exactly as on the save side. The lettered keys are
		' lowercase in both halves.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8a") = "Y" Then
			knee.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8b") = "Y" Then
			foot.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8c") = "Y" Then
			soles.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8d") = "Y" Then
			toes.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8e") = "Y" Then
			acne.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8f") = "Y" Then
			blisters.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8g") = "Y" Then
			bullae.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8h") = "Y" Then
			macules.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8i") = "Y" Then
			papules.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8j") = "Y" Then
			petechiae.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8k") = "Y" Then
			plaques.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8l") = "Y" Then
			pustules.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8m") = "Y" Then
			spots.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8n") = "Y" Then
			blackdark.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8o") = "Y" Then
			pinkspots.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8p") = "Y" Then
			redpurple.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8q") = "Y" Then
			ulcer.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' The single-lesion keys 8q to 8t follow the same order as their appends, so a box and its
		' key sit at matching positions in both halves.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8r") = "Y" Then
			vesicles.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8s") = "Y" Then
			wart.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8t") = "Y" Then
			whitepatch.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8u") = "Y" Then
			maculopapular.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8v") = "Y" Then
			papulopustular.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8w") = "Y" Then
			papulovesicular.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8x") = "Y" Then
			fever.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8y") = "Y" Then
			headaches.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "8z") = "Y" Then
			itching.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' The 7-prefixed keys are read after the 8-prefixed ones, in the same order in which they
		' were appended.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7a") = "Y" Then
			jointpain.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7b") = "Y" Then
			malaise.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7c") = "Y" Then
			nodes.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7d") = "Y" Then
			blanches.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7e") = "Y" Then
			bullseye.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7f") = "Y" Then
			linear.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7g") = "Y" Then
			elevated.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7h") = "Y" Then
			enlarging.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7i") = "Y" Then
			lumps.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7j") = "Y" Then
			weals.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
		' Key 7k is the last lookup. A box added to the save half without a matching test here
		' would be written into the record but never ticked on load.
		If GetFieldFromUserData(guserdata(gcurrentrecord), "7k") = "Y" Then
			yellownose.CheckState = System.Windows.Forms.CheckState.Checked
		End If 
	End Sub
End Class
