''' <summary>
''' Produces five two-digit by one-digit multiplication questions and their answers during
''' construction. GetQues lists every qualifying "ab×c" string, GetQuestionAndAnswer draws five
''' distinct ones at random, and the result methods return the stored lists, which stay paired by
''' index.
''' </summary>
Public Class GetQues1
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
                    ' Keeps carry-free products only: 23×3 passes (2×3=6, 3×3=9, answer 69) while
                    ' 25×3 fails (5×3=15); the next two tests drop repeated digits, the multiplier
                    ' 1 and the number 10.
                    If (j * k < 10) And (i * k < 10) Then
                        If (i <> j) And (k <> 1) Then
                            If i <> 1 Or j <> 0 Then
                                DmyList.Add(i.ToString & j.ToString & "×" & k.ToString)
                            End If
                        End If
                    End If
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)

    End Sub
    ''' <summary>
    ''' Removes each pick so no question repeats, then rebuilds the answer by splitting on × and
    ''' multiplying; DmyList must hold at least GetNumber entries.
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
