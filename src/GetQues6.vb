''' <summary>
''' Produces five three-digit by one-digit questions with a three-digit answer and at least one
''' carry from the lower two columns. GetQues lists qualifying strings and GetQuestionAndAnswer
''' draws five distinct ones at random into lists paired by index.
''' </summary>
Public Class GetQues6
    Private Question As List(Of String)
    Private Answer As List(Of String)
    Public Sub New()
        Question = New List(Of String)
        Answer = New List(Of String)
        GetQues()
    End Sub
    Public Function ResultQuestion() As List(Of String)
        Return Me.Question
    End Function
    Public Function ResultAnswer() As List(Of String)
        Return Me.Answer
    End Function
    Private Sub GetQues()
        Dim DmyList As New List(Of String)
        For i As Integer = 1 To 9
            For j As Integer = 0 To 9
                For k As Integer = 0 To 9
                    For l As Integer = 2 To 9
                        ' Keeps the whole answer below 1000, e.g. 132×4=528 passes.
                        If (i * 100 + j * 10 + k) * l < 1000 Then
                            ' The three branches accept a carry in the units, in the tens, or in
                            ' both; a digit product of exactly 10 matches no branch, so 125×2 (10
                            ' and 4) is dropped while 125×3 (15 and 6) gives 375.
                            If (((k * l < 10) And (j * l > 10)) Or ((k * l > 10) And (j * l < 10))) Or ((k * l > 10) And (j * l > 10)) Then
                                DmyList.Add(i.ToString & j.ToString & k.ToString & "×" & l.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)
    End Sub
    ''' <summary>
    ''' Removing each pick prevents repeats; answers come from splitting on × and multiplying.
    ''' </summary>
    Private Sub GetQuestionAndAnswer(ByVal DmyList As List(Of String), ByVal GetNumber As Integer)
        Dim r As New Random()
        For i As Integer = 0 To GetNumber - 1
            Dim n As Integer = r.Next(0, DmyList.Count)
            Me.Question.Add(DmyList.Item(n))
            Dim tmp As String() = DmyList.Item(n).Split("×")
            Dim t1 As Integer = CInt(tmp(0))
            Dim t2 As Integer = CInt(tmp(1))
            Me.Answer.Add((t1 * t2).ToString)
            DmyList.RemoveAt(n)
        Next
        DmyList.Clear()
    End Sub
End Class
