''' <summary>
''' Produces five two-digit by two-digit questions with no carry anywhere in the working. GetQues
''' lists qualifying strings with digits 1 to 9 and GetQuestionAndAnswer draws five distinct ones at
''' random into Question and Answer lists paired by index.
''' </summary>
Public Class GetQues8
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
                        ' The units column, the hundreds column and the summed middle column must
                        ' each stay below 10, so the answer's digits are those three values
                        ' directly: 12×13 gives 1×1, 1×3+2×1 and 2×3, i.e. 156.
                        If (j * l) < 10 Then
                            If (i * k) < 10 Then
                                If ((i * l) + (j * k)) < 10 Then
                                    ' Numbers with two equal digits, like 11 or 22, are excluded
                                    ' on either side.
                                    If i <> j Then
                                        If k <> l Then
                                            DmyList.Add(i.ToString & j.ToString & "×" & k.ToString & l.ToString)
                                        End If
                                    End If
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
