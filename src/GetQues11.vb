''' <summary>
''' Produces five two-digit by two-digit questions at construction, drawn from three groups sorted
''' by how many digits each partial product has. GetQues fills DmyList for one group at a time and
''' takes two from each through GetQuestionAndAnswer. It then deletes one of the six at a random
''' index from both lists, so which group ends up with a single question varies per instance.
''' </summary>
Public Class GetQues11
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
        'ケース１
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                For k As Integer = 1 To 9
                    For l As Integer = 1 To 9
                        ' Case 1: the units partial product has two digits and the tens one three,
                        ' e.g. 12×91 gives 12×1=12 and 12×9=108, answer 1092.
                        If (10 * i + j) * l < 100 Then
                            If Not (10 * i + j) * k < 100 Then
                                DmyList.Add(i.ToString & j.ToString & "×" & k.ToString & l.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        ' GetQuestionAndAnswer clears DmyList when done, so the next case's loops start from an
        ' empty list instead of mixing groups.
        GetQuestionAndAnswer(DmyList, 2)

        'ケース３
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                For k As Integer = 1 To 9
                    For l As Integer = 1 To 9
                        ' Case 3: both partial products have three digits, e.g. 25×55 gives 125
                        ' twice, answer 1375.
                        If (10 * i + j) * l >= 100 Then
                            If Not (10 * i + j) * k < 100 Then
                                DmyList.Add(i.ToString & j.ToString & "×" & k.ToString & l.ToString)
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)

        'ケース２
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                For k As Integer = 1 To 9
                    For l As Integer = 1 To 9
                        ' Case 2: a three-digit units partial product, a two-digit tens one and a
                        ' total above 1000, e.g. 99×12 gives 198, 99 and 1188.
                        If (10 * i + j) * l >= 100 Then
                            If (10 * i + j) * k < 100 Then
                                If (10 * i + j) * (10 * k + l) > 1000 Then
                                    DmyList.Add(i.ToString & j.ToString & "×" & k.ToString & l.ToString)
                                End If
                            End If
                        End If
                    Next
                Next
            Next
        Next
        GetQuestionAndAnswer(DmyList, 2)
        Dim r As New Random
        ' Six entries exist here; removing the same index from both lists keeps each question
        ' paired with its answer and leaves five.
        Dim n As Integer = r.Next(0, Me.Question.Count)
        Me.Question.RemoveAt(n)
        Me.Answer.RemoveAt(n)

    End Sub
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
