Imports System.Reflection

''' <summary>
''' Drives forms as a user does: raises a control's event through its protected On* method, so the
''' handlers the program joins run; answers the modal dialogs (MsgBox and the program's dialog
''' forms) that open meanwhile and records what they said.
''' </summary>
Friend Module Ui
    Friend ReadOnly Said As New List(Of String)
    Private reply As Action(Of Form)
    Private WithEvents ticker As New Timer() With {.Interval = 150}

    ''' <summary>Runs the action; each modal dialog is recorded, then answered by reply or closed.</summary>
    Friend Sub Run(action As Action, Optional answer As Action(Of Form) = Nothing)
        Said.Clear()
        reply = answer
        ticker.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            ticker.Stop()
        End Try
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible Then
                Said.Add(f.Text & "|" & TextOf(f))
                If reply IsNot Nothing Then reply(f) Else f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers a file dialog once it has been open for a second: Mono's dialog lists its folder
    ''' after it shows, and pressing Open while it still lists can hang it.
    ''' </summary>
    Friend Function OnceListed(answer As Action(Of Form)) As Action(Of Form)
        Dim seen As Date = Date.MaxValue
        Return Sub(f)
                   If seen = Date.MaxValue Then seen = Date.Now
                   If Date.Now - seen >= TimeSpan.FromSeconds(1) Then answer(f)
               End Sub
    End Function

    ''' <summary>All the texts a control and its children show (a MsgBox keeps its own in fields).</summary>
    Friend Function TextOf(c As Control) As String
        Dim s As String = c.Text
        If c.GetType().Name = "MessageBoxForm" Then
            For Each fi As FieldInfo In c.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                If fi.FieldType Is GetType(String) Then s &= "|" & CStr(fi.GetValue(c))
            Next
        End If
        For Each child As Control In c.Controls
            s &= "|" & TextOf(child)
        Next
        Return s
    End Function

    ''' <summary>The texts a list shows.</summary>
    Friend Function Items(l As ListBox) As String()
        Return l.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>Raises an event the way Windows Forms does, e.g. Raise(form, "OnActivated").</summary>
    Friend Sub Raise(target As Object, onMethod As String, Optional args As EventArgs = Nothing)
        Dim m As MethodInfo = target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        m.Invoke(target, {If(args, EventArgs.Empty)})
    End Sub

    Friend Sub PressKey(f As Form, key As Keys)
        Raise(f, "OnKeyDown", New KeyEventArgs(key))
    End Sub
End Module
