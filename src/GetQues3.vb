''' <summary>
''' Produces five two-digit by one-digit questions whose answers exceed 100. GetQues lists
''' qualifying strings, and GetQuestionAndAnswer draws five distinct ones at random into Question
''' and Answer lists that match by index.
''' </summary>
Public Class GetQues3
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
                    ' This is the full product (10i+j)×k, so 34×3=102 passes while 25×4=100 fails
                    ' the strict test.
                    If (10 * i * k + j * k) > 100 Then
                        DmyList.Add(i.ToString & j.ToString & "×" & k.ToString)
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)
    End Sub
    ''' <summary>
    ''' Picks are removed from DmyList so none repeats; each answer comes from splitting on × and
    ''' multiplying.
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
