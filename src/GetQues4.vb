''' <summary>
''' Produces five two-digit by one-digit questions in which both digit products carry. GetQues lists
''' qualifying strings and GetQuestionAndAnswer draws five distinct ones at random into Question and
''' Answer lists paired by index.
''' </summary>
Public Class GetQues4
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
                For k As Integer = 1 To 9
                    ' Both digit products must exceed 10: 46×3 passes with 12 and 18, answer 138,
                    ' while 52×5 fails because 2×5 is exactly 10; a units digit of 0 never passes.
                    If i * k > 10 Then
                        If j * k > 10 Then
                            DmyList.Add(i.ToString & j.ToString & "×" & k.ToString)
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)
    End Sub
    ''' <summary>
    ''' Removing each pick prevents repeats; each answer is the product of the two sides of ×.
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
