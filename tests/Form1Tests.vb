Imports System.Reflection
Imports System.Windows.Forms
Imports Bee_Tirement
Imports Xunit

''' <summary>
''' One test a job of shared/JOBS.md, each on a shown Form1 driven through its real buttons, timers and dialogs.
''' </summary>
Public Class Form1Tests
    Private Class GameApplication
        Inherits Bee_Tirement.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function NewGame() As Form1
        Dim game As New Form1()
        ' Both timers are stopped so counts change only when a test raises Tick itself, never on a
        ' real interval in the middle of an assertion.
        game.Timer1.Stop()
        game.Timer2.Stop()
        ' Showing the form makes its buttons visible, which PerformClick needs before it will
        ' raise Click.
        game.Show()
        Return game
    End Function

    Private Shared Function Labels(game As Form1) As String()
        ' The order is money, hives, queens, workers, and every expected array in these tests
        ' follows it.
        Return {game.monnum.Text, game.hivenum.Text, game.queennum.Text, game.workernum.Text}
    End Function

    ''' <summary>Raises the timer's Tick as it fires, so the form's Handles wiring runs.</summary>
    Private Shared Sub Tick(timer As Timer, Optional times As Integer = 1)
        ' OnTick is protected on Timer, so reflection calls it to raise Tick at once, without
        ' waiting for the interval.
        Dim onTick = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For i = 1 To times
            onTick.Invoke(timer, {EventArgs.Empty})
        Next
    End Sub

    ''' <summary>
    ''' Clicks a trade button, types the answer into its InputBox and returns what a MsgBox then says
    ''' (Nothing when none shows). Both dialogs are modal forms on this thread, so a timer answers them.
    ''' </summary>
    Private Shared Function Trade(button As Button, answer As String) As String
        Dim message As String = Nothing
        ' PerformClick blocks while a modal dialog runs its own message loop, and that loop still
        ' fires this timer, so each tick can answer whatever dialog is open.
        Dim answerer As New Timer() With {.Interval = 50}
        AddHandler answerer.Tick,
            Sub()
                ' The forms are copied with ToArray because clicking AcceptButton closes a dialog
                ' and changes OpenForms. Only modal forms are taken, so the game form itself is
                ' skipped.
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
                    ' An InputBox has a TextBox and a MsgBox has none, which is how the two are
                    ' told apart.
                    Dim input = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If input IsNot Nothing Then
                        input.Text = answer
                    Else ' Mono's MessageBox form keeps its text in this field.
                        message = CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
                    End If
                    ' A MsgBox that follows the InputBox is still open on a later tick, so one
                    ' Trade can answer both dialogs. If several MsgBoxes show, message keeps the
                    ' last one's text.
                    CType(dialog.AcceptButton, Button).PerformClick()
                Next
            End Sub
        answerer.Start()
        button.PerformClick()
        ' By this point PerformClick has returned and every dialog is closed, so stopping the
        ' timer leaves no stray tick to act on a later test.
        answerer.Stop()
        answerer.Dispose()
        Return message
    End Function

    ''' <summary>Trades once as the job says, then asks the same again and expects it refused with nothing changed.</summary>
    Private Shared Sub AssertTradeThenRefusal(button As Button, answer As String, traded As String(), refusal As String)
        Dim game = CType(button.FindForm(), Form1)
        Assert.Null(Trade(button, answer))
        Assert.Equal(traded, Labels(game))
        Assert.Equal(refusal, Trade(button, answer))
        Assert.Equal(traded, Labels(game))
    End Sub

    <Fact>
    Public Sub StartGivesTheDefaultForm1AsMainWindow()
        ' The form is built the way application startup builds it, without Application.Run.
        Dim main = New GameApplication().CreateMainForm()
        Assert.Same(Bee_Tirement.My.MyProject.Forms.Form1, main)
        Assert.Equal("The Bee-Keeper", main.Text)
        ' The game starts with $0, 0 hives, 1 queen and 0 workers.
        Assert.Equal({"You have $0", "You have 0 hive(s)", "You have 1 queen(s)", "You have 0 worker(s)"}, Labels(CType(main, Form1)))
        main.Dispose()
    End Sub

    <Fact>
    Public Sub BuyQueensCostsTenEachOrIsRefused()
        Using game = NewGame()
            ' With 1 queen, 20 ticks give 20 workers. Selling them at $1 each makes $20, and 2
            ' queens at $10 each bring it to $0 with 3 queens. A second order for 2 queens then
            ' needs $20 against $0.
            Tick(game.Timer1, 20)
            Assert.Null(Trade(game.sellworker, "20"))
            AssertTradeThenRefusal(game.buyqueen, "2", {"You have $0", "You have 0 hive(s)", "You have 3 queen(s)", "You have 0 worker(s)"}, "Not enough money")
        End Using
    End Sub

    <Fact>
    Public Sub SellQueensPaysFiveEachOrIsRefused()
        Using game = NewGame()
            ' Selling the single queen pays $5 and leaves 0, so a second sale of one is refused.
            AssertTradeThenRefusal(game.sellqueen, "1", {"You have $5", "You have 0 hive(s)", "You have 0 queen(s)", "You have 0 worker(s)"}, "Not enough queens")
        End Using
    End Sub

    <Fact>
    Public Sub SellWorkersPaysOneEachOrIsRefused()
        Using game = NewGame()
            ' Three ticks give 3 workers. Selling 2 gives $2 and leaves 1, fewer than the 2 asked
            ' the second time.
            Tick(game.Timer1, 3)
            AssertTradeThenRefusal(game.sellworker, "2", {"You have $2", "You have 0 hive(s)", "You have 1 queen(s)", "You have 1 worker(s)"}, "Not enough workers")
        End Using
    End Sub

    <Fact>
    Public Sub SellHivesPaysTwentyEachOrIsRefused()
        Using game = NewGame()
            ' A thousand workers complete a hive in one Timer2 tick, and the worker count stays at
            ' 1000. Selling that hive pays $20.
            Tick(game.Timer1, 1000)
            Tick(game.Timer2)
            AssertTradeThenRefusal(game.sellhive, "1", {"You have $20", "You have 0 hive(s)", "You have 1 queen(s)", "You have 1000 worker(s)"}, "Not enough hives")
        End Using
    End Sub

    <Fact>
    Public Sub BreedingAddsOneWorkerAQueenEachTick()
        Using game = NewGame()
            Tick(game.Timer1, 2)
            Assert.Equal("You have 2 worker(s)", game.workernum.Text)
            ' The trade's message is ignored here; only the queen count reaching 0 matters.
            Trade(game.sellqueen, "1")
            Tick(game.Timer1)
            Assert.Equal("You have 2 worker(s)", game.workernum.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HiveBuildingFillsTheBarByWorkersAndResetsItForAHive()
        Using game = NewGame()
            ' With 500 workers, one Timer2 tick fills the bar to 500 and adds no hive. A second
            ' tick completes the hive and resets the bar to 0.
            Tick(game.Timer1, 500)
            Tick(game.Timer2)
            Assert.Equal(500, game.hiveprog.Value)
            Assert.Equal("You have 0 hive(s)", game.hivenum.Text)
            Tick(game.Timer2)
            Assert.Equal(0, game.hiveprog.Value)
            Assert.Equal("You have 1 hive(s)", game.hivenum.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyNonNumericNegativeOrFractionalAnswerTradesNothing()
        Using game = NewGame()
            Dim before = Labels(game)
            For Each button In {game.buyqueen, game.sellqueen, game.sellworker, game.sellhive}
                For Each answer In {"", "many", "-1", "0.5"}
                    ' No answer in this list, whether empty, text, negative or fractional, may
                    ' show a MsgBox. The labels are compared once, after all 16 attempts.
                    Assert.Null(Trade(button, answer))
                Next
            Next
            Assert.Equal(before, Labels(game))
        End Using
    End Sub
End Class
