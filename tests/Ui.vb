' The forms share one thread's default instances and message loop: one test at a time.
<Assembly: Xunit.v3.Parallelization(Mode:=Xunit.Sdk.ParallelMode.None)>

''' <summary>
''' Uses the program's forms as a pupil would: stage buttons on FormMain, clicks on the boxes and
''' keys on the keypad that they open.
''' </summary>
Friend Module Ui
    Friend ReadOnly Property Forms As Global.小学３年算数かけ算の筆算.My.MyProject.MyForms
        Get
            Return Global.小学３年算数かけ算の筆算.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs Act once, when the modal form that is opened next is running.</summary>
    Function WhenOpen(Act As Action) As Timer
        Dim T As New Timer With {.Interval = 10}
        AddHandler T.Tick, Sub()
                               T.Stop()
                               Act()
                           End Sub
        T.Start()
        Return T
    End Function

    ''' <summary>Chooses the stage on FormMain and runs Act on FormStage while it is open.</summary>
    Sub OnStage(Stage As Integer, Act As Action(Of FormStage))
        Forms.FormMain.Show()
        Dim Failure As Exception = Nothing
        WhenOpen(Sub()
                     Dim S As FormStage = Forms.FormStage
                     Application.DoEvents()
                     Try
                         Act(S)
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         S.Close()
                     End Try
                 End Sub)
        DirectCast(Forms.FormMain.Controls("BtnStage" & Stage), Button).PerformClick()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>Clicks Box; where the keypad opens, presses Key on it and gives the keypad back.</summary>
    Function Click(Box As Control, Button As MouseButtons, Optional Key As String = "1") As FormSoftwareKey
        Dim Pad As FormSoftwareKey = Nothing
        Dim T As Timer = WhenOpen(Sub()
                                      Pad = Forms.FormSoftwareKey
                                      Pad.Controls.OfType(Of Button)().First(Function(B) B.Text = Key).PerformClick()
                                  End Sub)
        Raise(Box, "OnMouseClick", New MouseEventArgs(Button, 1, 2, 2, 0))
        T.Stop()
        Return Pad
    End Function

    Sub Raise(Target As Control, Method As String, Args As EventArgs)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>A private list of FormStage's: "Question" or "Answer".</summary>
    Function List(S As FormStage, Name As String) As List(Of String)
        Return DirectCast(GetType(FormStage).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(S), List(Of String))
    End Function

    ''' <summary>Writes Text into the answer boxes from the ones place leftwards.</summary>
    Sub Type(S As FormStage, Text As String)
        Dim Boxes() As Label = {S.OnesPlaceAns, S.TensPlaceAns, S.HundredsPlaceAns, S.ThousandsPlaceAns}
        For i As Integer = 0 To Text.Length - 1
            Boxes(i).Text = Text(Text.Length - 1 - i)
        Next
    End Sub

    ''' <summary>Plays the 5 questions, the first Rights of them answered right, the rest left empty.</summary>
    Sub Play(S As FormStage, Rights As Integer)
        For i As Integer = 0 To 4
            S.BtnQuestion.PerformClick()
            If i < Rights Then Type(S, List(S, "Answer")(i))
            S.BtnJudge.PerformClick()
        Next
    End Sub

    Function Lines(S As FormStage) As String()
        Return S.TxtHistory.Lines.Where(Function(L) L <> "").ToArray()
    End Function
End Module
