''' <summary>
''' A bee-keeping idle game. Timer1 adds one worker per queen on each tick, and Timer2 pours the
''' worker count into a progress bar, which becomes one hive when full. The player sells workers,
''' queens and hives for money and buys queens back. Each trade reads its count from an InputBox
''' into the shared num field. Changes to the counters are shown through updatenums, which rewrites
''' the four labels.
''' </summary>
Public Class Form1
    Dim queens As Integer = 1
    Dim workers As Integer = 0
    Dim hives As Integer = 0
    Dim money As Integer = 0
    ''' <summary>
    ''' Declared without a type, so it holds the InputBox text and is compared and used in
    ''' arithmetic through late binding; all four trade handlers reuse it.
    ''' </summary>
    Dim num
    Public Sub updatenums()
        monnum.Text = "You have $" & money
        hivenum.Text = "You have " & hives & " hive(s)"
        queennum.Text = "You have " & queens & " queen(s)"
        workernum.Text = "You have " & workers & " worker(s)"
    End Sub
    Private Sub buyqueen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buyqueen.Click
        num = InputBox("How many? $10 ea.")
        ' Empty (Cancel), non-numeric, negative or fractional input becomes 0, so the trade changes nothing.
        If IsNumeric(num) = False OrElse num < 0 OrElse num <> Int(num) Then
            num = 0
        End If
        ' Example: buying 3 queens costs $30, so with $25 the purchase is refused and no counter
        ' changes.
        If money >= 10 * num Then
            money = money - (10 * num)
            queens = queens + num
            updatenums()
        Else
            MsgBox("Not enough money")
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Worker growth per tick equals the queen count, so 2 queens add 2 workers each tick.
        workers = workers + queens
        updatenums()
    End Sub

    Private Sub sellworker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sellworker.Click
        num = InputBox("How many? $1 ea.")
        If IsNumeric(num) = False OrElse num < 0 OrElse num <> Int(num) Then
            num = 0
        End If
        If workers >= num Then
            money = money + num
            workers = workers - num
            updatenums()
        Else
            MsgBox("Not enough workers")
        End If
    End Sub

    
    Private Sub sellqueen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sellqueen.Click
        num = InputBox("How many? $5 ea.")
        If IsNumeric(num) = False OrElse num < 0 OrElse num <> Int(num) Then
            num = 0
        End If
        If queens >= num Then
            money = money + (5 * num)
            queens = queens - num
            updatenums()
        Else
            MsgBox("Not enough queens")
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Example: Maximum 100, Value 90 and 15 workers gives 105, so the bar resets to 0, one
        ' hive is added and the extra 5 are discarded; this also keeps Value from exceeding
        ' Maximum.
        If hiveprog.Value + workers >= hiveprog.Maximum Then
            hiveprog.Value = 0
            hives = hives + 1
            updatenums()
        Else
            hiveprog.Value = hiveprog.Value + workers
            updatenums()
        End If
    End Sub

    Private Sub sellhive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sellhive.Click
        num = InputBox("How many? $20 ea.")
        If IsNumeric(num) = False OrElse num < 0 OrElse num <> Int(num) Then
            num = 0
        End If
        If hives >= num Then
            money = money + (20 * num)
            hives = hives - num
            updatenums()
        Else
            MsgBox("Not enough hives")
        End If
    End Sub
End Class
