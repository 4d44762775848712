''' <summary>
''' Produces five three-digit by one-digit questions, with multipliers 2 to 6 and no carry in any
''' column. GetQues lists qualifying strings and GetQuestionAndAnswer draws five distinct ones at
''' random into Question and Answer lists paired by index.
''' </summary>
Public Class GetQues5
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
                    For l As Integer = 2 To 6
                        ' Every digit times the multiplier must stay below 10, so the answer's
                        ' digits are exactly those products: 234×2 gives 468, while 250×3 fails as
                        ' 5×3=15. Middle and last digits may be 0, e.g. 100×2.
                        If (i * l < 10) Then
                            If (j * l < 10) Then
                                If (k * l < 10) Then
                                    DmyList.Add(i.ToString & j.ToString & k.ToString & "×" & l.ToString)
                                End If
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
