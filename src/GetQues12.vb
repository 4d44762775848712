''' <summary>
''' Produces five three-digit by two-digit multiplication questions with four-digit answers at
''' construction. GetQues enumerates every candidate with digits 1 to 9, and GetQuestionAndAnswer
''' draws five distinct ones at random into Question and Answer lists paired by index.
''' </summary>
Public Class GetQues12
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
                        For m As Integer = 1 To 9
                            ' The product must lie strictly between 1000 and 10000: 123×45=5535
                            ' and 111×11=1221 pass, while 999×99=98901 fails the second test.
                            If (100 * i + 10 * j + k) * (10 * l + m) > 1000 Then
                                If ((100 * i + 10 * j + k) * (10 * l + m)) < 10000 Then
                                    DmyList.Add(i.ToString & j.ToString & k.ToString & "×" & l.ToString & m.ToString)
                                End If
                            End If
                        Next
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 5)

    End Sub
    ''' <summary>
    ''' Each pick leaves DmyList so no question repeats; the answer splits the string on × and
    ''' multiplies the parts.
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
