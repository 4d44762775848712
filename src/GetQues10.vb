''' <summary>
''' Produces five two-digit by two-digit multiplication questions with answers below 1000 at
''' construction. GetQues enumerates candidates with digits 1 to 9, and GetQuestionAndAnswer picks
''' five distinct ones at random into Question and Answer lists paired by index.
''' </summary>
Public Class GetQues10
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
            For j As Integer = 1 To 9
                For k As Integer = 1 To 9
                    For l As Integer = 1 To 9
                        ' The first number's tens digit times the multiplier's units digit must
                        ' exceed 10: 31×24 passes (3×4=12, 744 below 1000), while 41×25 passes
                        ' here but fails the next test at 1025.
                        If i * l > 10 Then
                            If ((10 * i + j) * (10 * k + l)) < 1000 Then
                                DmyList.Add(i.ToString & j.ToString & "×" & k.ToString & l.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)
    End Sub
    ''' <summary>
    ''' Each pick is removed so none repeats; the answer comes from splitting the string on × and
    ''' multiplying both parts.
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
