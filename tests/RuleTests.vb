''' <summary>The rules that the jobs rest on: the question sets, judging and the boxes' clicks.</summary>
Public Class RuleTests
    <Theory>
    <InlineData(1, "^\d\d×\d$", 2)>
    <InlineData(2, "^\d\d×\d$", 2)>
    <InlineData(3, "^\d\d×\d$", 3)>
    <InlineData(4, "^\d\d×\d$", 3)>
    <InlineData(5, "^\d{3}×\d$", 3)>
    <InlineData(6, "^\d{3}×\d$", 3)>
    <InlineData(7, "^\d{3}×\d$", 4)>
    <InlineData(8, "^\d\d×\d\d$", 3)>
    <InlineData(9, "^\d\d×\d\d$", 3)>
    <InlineData(10, "^\d\d×\d\d$", 3)>
    <InlineData(11, "^\d\d×\d\d$", 4)>
    <InlineData(12, "^\d{3}×\d\d$", 4)>
    Sub QuestionSets_GiveFiveOfTheirStagesKind(Stage As Integer, Shape As String, AnswerLength As Integer)
        ' The sets are drawn at random, so 40 draws make a rare bad draw likely to surface.
        For Draw As Integer = 1 To 40
            ' Looks up the class GetQues1 to GetQues12 by name in GetQues1's assembly; the calls
            ' that follow are late-bound through Object.
            Dim Ques As Object = Activator.CreateInstance(GetType(GetQues1).Assembly.GetType("小学３年算数かけ算の筆算.GetQues" & Stage))
            Dim Questions As List(Of String) = Ques.ResultQuestion()
            Dim Answers As List(Of String) = Ques.ResultAnswer()
            ' Five distinct questions: a set with a repeated question fails here.
            Assert.Equal(5, Questions.Distinct().Count())
            Assert.Equal(5, Answers.Count)
            For i As Integer = 0 To 4
                Assert.Matches(Shape, Questions(i))
                Dim Factors() As String = Questions(i).Split("×"c)
                ' Each answer is the product as text; for example, "23×3" must pair with "69".
                Assert.Equal((CInt(Factors(0)) * CInt(Factors(1))).ToString, Answers(i))
                ' The answer length pins the number of answer digits, for example 3 for every
                ' stage 4 question.
                Assert.Equal(AnswerLength, Answers(i).Length)
                ' The question text is passed as the message, so a failure shows which question
                ' broke the stage's rule.
                Assert.True(Rule(Stage, Factors), Questions(i))
            Next
        Next
    End Sub

    ''' <summary>Each class's own rule, as its code and summary state it.</summary>
    Private Shared Function Rule(Stage As Integer, Factors() As String) As Boolean
        ' Digits run from the highest place down, so "47" gives {4, 7} and A(0) is the tens digit.
        Dim A() As Integer = Factors(0).Select(Function(C) CInt(CStr(C))).ToArray()     'かけられる数の各位
        Dim B() As Integer = Factors(1).Select(Function(C) CInt(CStr(C))).ToArray()     'かける数の各位
        Dim Product As Integer = CInt(Factors(0)) * CInt(Factors(1))
        ' The no-zero condition applies only to stages 8 to 12.
        Dim NoZero As Boolean = Not String.Concat(Factors).Contains("0")
        Select Case Stage
            Case 1
                ' No carry: 23×3 passes, because 2×3 and 3×3 both stay below 10; equal digits, a
                ' multiplier of 1 and a multiplicand of 10 are excluded.
                Return A(0) * B(0) < 10 AndAlso A(1) * B(0) < 10 AndAlso A(0) <> A(1) AndAlso B(0) <> 1 AndAlso Factors(0) <> "10"
            Case 2
                Return A(1) * B(0) > 10 AndAlso Product < 100
            Case 3
                Return Product > 100
            Case 4
                Return A(0) * B(0) > 10 AndAlso A(1) * B(0) > 10
            Case 5
                Return B(0) >= 2 AndAlso A.All(Function(D) D * B(0) < 10)
            Case 6
                Dim Ones As Integer = A(2) * B(0), Tens As Integer = A(1) * B(0)
                ' A carry must happen in the ones or the tens, but a digit product of exactly 10
                ' is rejected. For example, 124×3 passes: Ones = 12, Tens = 6 and the product is
                ' 372.
                Return B(0) >= 2 AndAlso Product < 1000 AndAlso Ones <> 10 AndAlso Tens <> 10 AndAlso (Ones > 10 OrElse Tens > 10)
            Case 7
                Return B(0) >= 2 AndAlso A(0) * B(0) > 10
            Case 8
                Return NoZero AndAlso A(1) * B(1) < 10 AndAlso A(0) * B(0) < 10 AndAlso A(0) * B(1) + A(1) * B(0) < 10 AndAlso A(0) <> A(1) AndAlso B(0) <> B(1)
            Case 9
                Return NoZero AndAlso A(1) * B(1) > 10 AndAlso Product < 1000
            Case 10
                Return NoZero AndAlso A(0) * B(1) > 10 AndAlso Product < 1000
            Case 11
                ' Stage 11 accepts a question only if Case11 assigns it a case from 1 to 3.
                Return NoZero AndAlso Case11(Factors(0) & "×" & Factors(1)) > 0
            Case Else
                Return NoZero AndAlso Product > 1000
        End Select
    End Function

    ''' <summary>GetQues11's case (1 to 3) of a question, 0 for none: how many digits its two partial products have.</summary>
    Private Shared Function Case11(Question As String) As Integer
        Dim Factors() As Integer = Question.Split("×"c).Select(Function(T) CInt(T)).ToArray()
        ' These are the two partial products of column multiplication. For 47×32, ByOnes = 94 and
        ' ByTens = 141, which gives case 1.
        Dim ByOnes As Integer = Factors(0) * (Factors(1) Mod 10), ByTens As Integer = Factors(0) * (Factors(1) \ 10)
        If ByOnes < 100 AndAlso ByTens >= 100 Then Return 1
        ' For 96×14, ByOnes = 384 and ByTens = 96; the product 1344 is over 1000, which gives case
        ' 2.
        If ByOnes >= 100 AndAlso ByTens < 100 AndAlso Factors(0) * Factors(1) > 1000 Then Return 2
        If ByOnes >= 100 AndAlso ByTens >= 100 Then Return 3
        Return 0
    End Function

    <Fact>
    Sub GetQues11_TakesTwoOfEachCaseAndDropsOne()
        For Draw As Integer = 1 To 40
            ' Groups the five questions by case and sorts the group sizes. Only the sizes 1, 2, 2
            ' pass, so a question of case 0 or a missing case fails.
            Dim Sizes = New GetQues11().ResultQuestion().GroupBy(Function(Q) Case11(Q)).Select(Function(G) G.Count()).OrderBy(Function(N) N)
            Assert.Equal({1, 2, 2}, Sizes)
        Next
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(3)>
    <InlineData(7)>
    <InlineData(8)>
    <InlineData(11)>
    Sub Judge_JoinsTheStagesAnswerBoxes(Stage As Integer)
        ' Opens the stage through FormMain's button and acts while FormStage is still modal.
        OnStage(Stage, Sub(S)
                           S.BtnQuestion.PerformClick()
                           Type(S, List(S, "Answer")(0))
                           S.BtnJudge.PerformClick()
                           S.BtnQuestion.PerformClick()
                           ' Drops the leading digit so that the second answer is judged wrong;
                           ' for example, "69" is typed as "9".
                           Type(S, List(S, "Answer")(1).Substring(1))
                           S.BtnJudge.PerformClick()
                           Assert.EndsWith("  ○", Lines(S)(0))
                           ' Each history line ends with two spaces and then ○ or ×.
                           Assert.EndsWith("  ×", Lines(S)(1))
                       End Sub)
    End Sub

    <Fact>
    Sub QuestionBoxes_RefuseALeftClickButTakeANote()
        OnStage(12, Sub(S)
                        S.BtnQuestion.PerformClick()
                        ' Checks the multiplier's tens box and the sign box, which are both part
                        ' of the question.
                        For Each Box As LabelEx In {S.TensPlaceB, S.LblExSign}
                            Dim Text As String = Box.Text
                            ' A left click opens no keypad, so Click returns Nothing.
                            Assert.Null(Click(Box, MouseButtons.Left))
                            ' A right click opens the keypad and places the key as a child LabelEx
                            ' note.
                            Assert.NotNull(Click(Box, MouseButtons.Right, "×"))
                            Assert.Equal("×", Box.Controls.OfType(Of LabelEx)().Single().Text)
                            ' The note leaves the box's own text untouched.
                            Assert.Equal(Text, Box.Text)
                        Next
                    End Sub)
    End Sub
End Class
