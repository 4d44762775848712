''' <summary>One test a job, through FormMain as the program starts it.</summary>
Public Class StageTests
    Private ReadOnly Parts As String = IO.Path.Combine(Application.StartupPath, "Parts")
    Private ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")

    <Fact>
    Sub Start_ShowsTheTwelveStagesAndCarriesOnTheCounts()
        ' Writes a count of twice the stage number (stage 3 gets 6) so that the load can be
        ' checked.
        IO.File.WriteAllLines(IO.Path.Combine(Parts, "ChallengeTimes.txt"), Enumerable.Range(1, 12).Select(Function(i) i & "," & (i * 2)), ShiftJis)
        ' Setting the default instance to Nothing disposes it, so the next access builds a new
        ' FormMain whose Load reads the file just written.
        Forms.FormMain = Nothing
        Forms.FormMain.Show()
        ' Sorts the captions numerically, because as text "10" would come before "2".
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(i) i.ToString), Forms.FormMain.Controls.OfType(Of Button)().Select(Function(B) B.Text).OrderBy(Function(T) CInt(T)))
        ' Index 0 holds stage 1, so the array must read 2, 4, … 24.
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(i) i * 2), Forms.FormMain.ChallengeTimes)
    End Sub

    <Fact>
    Sub ChooseStage_OpensItTitledWithItsLayout()
        Dim Shown As String() = Nothing
        OnStage(7, Sub(S)
                       Assert.Equal("７．３けた×１けた（十の位または百の位または千の位にくり上がる、答えは４けた）［5 問］", S.Text)
                       ' Sorts the visible boxes by name, so the check does not depend on the
                       ' order of the controls.
                       Shown = S.Controls.OfType(Of LabelEx)().Where(Function(L) L.Visible).Select(Function(L) L.Name).OrderBy(Function(N) N).ToArray()
                   End Sub)
        ' Pins exactly which boxes stage 7 shows: three for the multiplicand plus a thousands box,
        ' three for the multiplier, four answer places and the sign.
        Assert.Equal({"HundredsPlaceA", "HundredsPlaceAns", "HundredsPlaceB", "LblExSign", "OnesPlaceA", "OnesPlaceAns", "OnesPlaceB",
                      "TensPlaceA", "TensPlaceAns", "TensPlaceB", "ThousandsPlaceA", "ThousandsPlaceAns"}, Shown)
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(5)>
    <InlineData(8)>
    <InlineData(11)>
    <InlineData(12)>
    Sub ShowQuestion_PutsItsDigitsInTheLayoutsPlaces(Stage As Integer)
        OnStage(Stage, Sub(S)
                           S.BtnQuestion.PerformClick()
                           Dim Factors() As String = List(S, "Question")(0).Split("×"c)
                           ' Maps an empty box to a space, so that a row matches the factor padded
                           ' right-aligned; for example, "23" becomes "  23".
                           Dim Row = Function(Boxes As Label()) String.Concat(Boxes.Select(Function(B) If(B.Text = "", " ", B.Text)))
                           Assert.Equal(Factors(0).PadLeft(4), Row({S.ThousandsPlaceA, S.HundredsPlaceA, S.TensPlaceA, S.OnesPlaceA}))
                           Assert.Equal(Factors(1).PadLeft(4), Row({S.ThousandsPlaceB, S.HundredsPlaceB, S.TensPlaceB, S.OnesPlaceB}))
                           ' Right after a question is shown, all four answer places are empty.
                           Assert.Equal("    ", Row({S.ThousandsPlaceAns, S.HundredsPlaceAns, S.TensPlaceAns, S.OnesPlaceAns}))
                       End Sub)
    End Sub

    <Fact>
    Sub EnterDigit_LandsInTheAnswerBoxButNotOnTheQuestion()
        OnStage(1, Sub(S)
                       S.BtnQuestion.PerformClick()
                       ' A left click on an answer box opens the keypad, and pressing 7 writes 7
                       ' into the box.
                       Dim Pad As FormSoftwareKey = Click(S.TensPlaceAns, MouseButtons.Left, "7")
                       Assert.Equal("7", S.TensPlaceAns.Text)
                       ' The keypad's left edge lines up with the box's right edge in screen
                       ' coordinates.
                       Assert.Equal(S.PointToScreen(S.TensPlaceAns.Location).X + S.TensPlaceAns.Width, Pad.Left)
                       Dim Digit As String = S.OnesPlaceA.Text
                       ' Question digits and the sign open no keypad and keep their text.
                       Assert.Null(Click(S.OnesPlaceA, MouseButtons.Left))
                       Assert.Null(Click(S.LblExSign, MouseButtons.Left))
                       Assert.Equal(Digit, S.OnesPlaceA.Text)
                       Assert.Equal("×", S.LblExSign.Text)
                   End Sub)
    End Sub

    <Fact>
    Sub CarryNote_StaysSmallOverTheBoxUntilClicked()
        OnStage(3, Sub(S)
                       S.BtnQuestion.PerformClick()
                       ' A right click writes a carry note instead of an answer digit.
                       Click(S.HundredsPlaceAns, MouseButtons.Right, "1")
                       Dim Note As LabelEx = S.HundredsPlaceAns.Controls.OfType(Of LabelEx)().Single()
                       Assert.Equal("1", Note.Text)
                       Assert.Equal(Color.Gray, Note.ForeColor)
                       ' The note is a gray child label, and the box beneath it stays empty.
                       Assert.Equal("", S.HundredsPlaceAns.Text)
                       ' A left click on the note opens the keypad; the note is disposed and the
                       ' key goes into the box below it.
                       Assert.NotNull(Click(Note, MouseButtons.Left, "2"))
                       Assert.True(Note.IsDisposed)
                       Assert.Equal("2", S.HundredsPlaceAns.Text)
                   End Sub)
    End Sub

    <Fact>
    Sub Judge_WritesTheHistoryAndWaitsForTheNextQuestion()
        OnStage(1, Sub(S)
                       S.BtnQuestion.PerformClick()
                       Type(S, List(S, "Answer")(0))
                       S.BtnJudge.PerformClick()
                       ' The line is the question, "=", the stage's answer, two spaces and ○.
                       Assert.Equal(List(S, "Question")(0) & "=" & List(S, "Answer")(0) & "  ○", Lines(S).Single())
                       Assert.True(S.BtnQuestion.Enabled)
                       ' After judging, the question button is enabled again and the answer boxes
                       ' open no keypad until the next question.
                       Assert.Null(Click(S.OnesPlaceAns, MouseButtons.Left))
                       S.BtnQuestion.PerformClick()
                       Type(S, "0")
                       ' Selects text in the history and then uses the form's AcceptButton, which
                       ' must still judge the typed "0".
                       S.TxtHistory.Select(0, 3)
                       S.AcceptButton.PerformClick()
                       ' The wrong answer is recorded as "=0" with ×.
                       Assert.Equal({List(S, "Question")(0) & "=" & List(S, "Answer")(0) & "  ○", List(S, "Question")(1) & "=0  ×"}, Lines(S))
                   End Sub)
    End Sub

    <Fact>
    Sub Finish_LogsTheRunCountsItAndGivesTheScore()
        Forms.FormMain.Show()
        ' Index 1 holds stage 2's count before this run.
        Dim Before As Integer = Forms.FormMain.ChallengeTimes(1)
        OnStage(2, Sub(S)
                       Play(S, 3)
                       ' Three right out of five gives 60 points, that is, 20 points a question.
                       Assert.Equal("おしまいだよ。 60 点です。" & vbCrLf & "もうすこし がんばろうね。" & vbCrLf & "もう一度 やりますか？", Forms.FormTryOrNot.lblMsg.Text)
                       Forms.FormTryOrNot.BtnNo.PerformClick()
                   End Sub)
        ' The run's last log line must read "2,3,5": the stage, the number right and the number of
        ' questions, as this run supplies them.
        Assert.Equal("2,3,5", IO.File.ReadAllLines(IO.Path.Combine(Parts, "result.txt"), ShiftJis).Last())
        Dim Counts As String() = IO.File.ReadAllLines(IO.Path.Combine(Parts, "ChallengeTimes.txt"), ShiftJis)
        Assert.Equal(12, Counts.Length)
        ' The count file is rewritten with all twelve lines, and stage 2's count rises by exactly
        ' one.
        Assert.Equal("2," & (Before + 1), Counts(1))
    End Sub

    <Fact>
    Sub Again_FullMarksPraiseThenANewSetOfQuestions()
        OnStage(4, Sub(S)
                       Play(S, 5)
                       Dim Played As List(Of String) = List(S, "Question")
                       Assert.Contains("100 点です。" & vbCrLf & "がんばったね。", Forms.FormTryOrNot.lblMsg.Text)
                       Forms.FormTryOrNot.BtnYes.PerformClick()
                       ' Yes replaces the question list with a new object, clears the history and
                       ' re-enables the question button.
                       Assert.NotSame(Played, List(S, "Question"))
                       Assert.Equal(5, List(S, "Question").Count)
                       Assert.Equal("", S.TxtHistory.Text)
                       Assert.True(S.BtnQuestion.Enabled)
                       Assert.EndsWith("くり上がりる、答えは３けた）［5 問］", S.Text)
                   End Sub)
    End Sub

    <Fact>
    Sub NotAgain_ClosesTheStageAndLeavesFormMain()
        Dim Stage As FormStage = Nothing
        OnStage(6, Sub(S)
                       Stage = S
                       ' Plays with no answers right, then declines.
                       Play(S, 0)
                       Forms.FormTryOrNot.BtnNo.PerformClick()
                   End Sub)
        Assert.True(Stage.IsDisposed)
        ' The stage form is disposed, and FormMain stays on screen.
        Assert.True(Forms.FormMain.Visible)
    End Sub

    <Fact>
    Sub History_TakesClicksAndFocusQuietly()
        OnStage(1, Sub(S)
                       ' Passes only if mouse-down and focus on the history raise no exception.
                       Raise(S.TxtHistory, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       Raise(S.TxtHistory, "OnGotFocus", EventArgs.Empty)
                   End Sub)
    End Sub
End Class
