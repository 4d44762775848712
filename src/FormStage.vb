''' <summary>
''' Runs one multiplication drill session for the stage number read from FormMain when this form is
''' created. Load lays out the digit grid for that stage, and SelectStage fetches the stage's
''' question and answer lists. Each round has three steps. BtnQuestion runs SetQuestion, which fills
''' the multiplicand and multiplier cells and locks them against left clicks. LblMouseClick then
''' lets the pupil type digits or right-click notes through the FormSoftwareKey pad. BtnJudge runs
''' Judge, which joins the answer cells and compares them with the stored answer. QNmbr,
''' CorrectAnsCount and PermitFSK carry the session from one handler and question to the next, and
''' after the last question Judge writes the score and challenge counts to files under Parts and
''' shows FormTryOrNot.
''' </summary>
Public Class FormStage
    ''' <summary>
    ''' Holds the button the pupil pressed on FormSoftwareKey during the last LblMouseClick; only
    ''' its Text is read, to decide what goes into the clicked cell.
    ''' </summary>
    Dim TenKey As Button
    ''' <summary>
    ''' Read once when the form instance is built, so the stage is fixed for the whole life of this
    ''' form; every Select Case in the class branches on it.
    ''' </summary>
    Dim NowStage As Integer = FormMain.NowStage
    ''' <summary>
    ''' Question strings of the form left×right, for example "23×3"; the current one is at index
    ''' QNmbr - 1.
    ''' </summary>
    Dim Question As List(Of String)
    ''' <summary>
    ''' Answer strings parallel to Question; Judge compares them by exact string equality with the
    ''' digits joined from the answer row.
    ''' </summary>
    Dim Answer As New List(Of String)
    ''' <summary>
    ''' 1-based number of the current question, so both lists are indexed with QNmbr - 1; Judge
    ''' advances it after each non-final answer.
    ''' </summary>
    Dim QNmbr As Integer
    ''' <summary>
    ''' Equals Question.Count; Judge ends the session when QNmbr reaches it.
    ''' </summary>
    Dim LastQuestionNmbr As Integer
    Dim CorrectAnsCount As Integer
    ''' <summary>
    ''' Gate for LblMouseClick: SetQuestion sets it True, and Judge sets it back to False after each
    ''' non-final question, so cells can't be edited between marking and the next question.
    ''' </summary>
    Dim PermitFSK As Boolean = False

    '-------------- JRArrow対策 --------------
    Private Declare Function HideCaret Lib "user32.dll" (ByVal hwnd As IntPtr) As Boolean
    '-------------- JRArrow対策 -----ここまで-------
    Private Sub FormStage_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Pins the form to FormMain's top-left corner on every resize, including the one caused
        ' when FormSet changes ClientSize.
        Me.Left = FormMain.Left
        Me.Top = FormMain.Top
    End Sub
    '自動実行
    Private Sub FormStage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Reset()
        ' Titles exist only for stages 1 to 12, the same range that SelectStage, FormSet,
        ' SetQuestion and Judge branch on.
        Select Case NowStage                                    'ステージに応じたタイトルをフォームに表示する
            Case 1
                Me.Text = "１．２けた×１けた（くり上がりなし、答えは２けた）"
            Case 2
                Me.Text = "２．２けた×１けた（十の位にくり上がる、答えは２けた）"
            Case 3
                Me.Text = "３．２けた×１けた（十の位または百の位にくり上がる、答えは３けた）"
            Case 4
                Me.Text = "４．２けた×１けた（十の位と百の位にくり上がりる、答えは３けた）"
            Case 5
                Me.Text = "５．３けた×１けた（くり上がりなし、答えは３けた）"
            Case 6
                Me.Text = "６．３けた×１けた（十の位または百の位にくり上がる、答えは３けた）"
            Case 7
                Me.Text = "７．３けた×１けた（十の位または百の位または千の位にくり上がる、答えは４けた）"
            Case 8
                Me.Text = "８．２けた×２けた（くり上がりなし、答えは３けた）"
            Case 9
                Me.Text = "９．２けた×２けた（かけられる数の一の位×かける数の一の位はくり上がる、答えは３けた）"
            Case 10
                Me.Text = "１０．２けた×２けた（かけられる数の十の位×かける数の一の位はくり上がる、答えは３けた）"
            Case 11
                Me.Text = "１１．２けた×２けた（答えは４けた）"
            Case 12
                Me.Text = "１２．３けた×２けた（答えは４けた）"
        End Select

        ' FormSet only places and sizes controls and reads no question data, so it can run before
        ' SelectStage loads the questions.
        FormSet()
        ' SelectStage appends the question count to Me.Text, so the stage title above has to be
        ' set before it runs.
        SelectStage()                           'ステージ選択後、タイトルを再度設定する
        ' Pressing Enter submits the answer through Judge, the same path as clicking BtnJudge.
        Me.AcceptButton = BtnJudge              'ENTERキーの呼び出し

        ' Only LabelEx controls that sit directly on the form are wired here; note labels created
        ' later by LblMouseClick get their handler where they are made.
        For Each n As Control In Me.Controls
            If TypeOf n Is LabelEx Then
                AddHandler n.MouseClick, AddressOf LblMouseClick
            End If
        Next
        QNmbr = 1                               '問題の初期化
        CorrectAnsCount = 0                     '正解数の初期化

        TxtHistory.Text = ""                    '履歴表示ボックス内のクリアー
        LblProgress.Text = ""                   '存在している解答欄内クリア-（×は除く）
    End Sub
    'スタートボタンを押し問題をセットする前に実行されるプロシージャ(SelectStage()を呼び出すボタンのクリックイベントの実行前に追加）
    Private Sub Reset()
        ' Start-of-session state: only BtnQuestion can be pressed, so Judge can't run before a
        ' question is on screen.
        BtnQuestion.Enabled = True      '問題ボタンのエネーブルはTrue
        BtnJudge.Enabled = False        '答わせボタンのエネーブルはFalse
        ' LblExSign keeps its text because it shows the multiplication sign; every other LabelEx
        ' on the form is blanked.
        For Each n As Control In Me.Controls
            If TypeOf n Is LabelEx Then
                If n IsNot LblExSign Then
                    n.Text = ""
                End If
            End If
        Next

        QNmbr = 1                               '問題の初期化
        CorrectAnsCount = 0                     '正解数の初期化

        TxtHistory.Text = ""                    '履歴表示ボックス内のクリアー
        LblProgress.Text = ""                   '存在している解答欄内クリア-（×は除く）
    End Sub
    ''' <summary>
    ''' Loads the question set for NowStage from the matching GetQues class and records its size;
    ''' Load is the caller.
    ''' </summary>
    Sub SelectStage()                                           '問題設定
        Reset()
        ' Each GetQues object is created only to read its ResultQuestion and ResultAnswer lists,
        ' which become this session's Question and Answer.
        Select Case NowStage
            Case 1
                Dim Get1 As New GetQues1
                Question = Get1.ResultQuestion
                Answer = Get1.ResultAnswer
            Case 2
                Dim Get2 As New GetQues2
                Question = Get2.ResultQuestion
                Answer = Get2.ResultAnswer
            Case 3
                Dim Get3 As New GetQues3
                Question = Get3.ResultQuestion
                Answer = Get3.ResultAnswer
            Case 4
                Dim Get4 As New GetQues4
                Question = Get4.ResultQuestion
                Answer = Get4.ResultAnswer
            Case 5
                Dim Get5 As New GetQues5
                Question = Get5.ResultQuestion
                Answer = Get5.ResultAnswer
            Case 6
                Dim Get6 As New GetQues6
                Question = Get6.ResultQuestion
                Answer = Get6.ResultAnswer
            Case 7
                Dim Get7 As New GetQues7
                Question = Get7.ResultQuestion
                Answer = Get7.ResultAnswer
            Case 8
                Dim Get8 As New GetQues8
                Question = Get8.ResultQuestion
                Answer = Get8.ResultAnswer
            Case 9
                Dim Get9 As New GetQues9
                Question = Get9.ResultQuestion
                Answer = Get9.ResultAnswer
            Case 10
                Dim Get10 As New GetQues10
                Question = Get10.ResultQuestion
                Answer = Get10.ResultAnswer
            Case 11
                Dim Get11 As New GetQues11
                Question = Get11.ResultQuestion
                Answer = Get11.ResultAnswer
            Case 12
                Dim Get12 As New GetQues12
                Question = Get12.ResultQuestion
                Answer = Get12.ResultAnswer
        End Select

        LastQuestionNmbr = Question.Count       '問題数の設定

        ' The count is appended only when its digits are not already in the title, so a repeated
        ' call adds no second suffix; for 10 questions the title ends with "［10 問］".
        If Me.Text.IndexOf(LastQuestionNmbr.ToString) = -1 Then
            Me.Text = Me.Text & "［" & LastQuestionNmbr.ToString & " 問］"
        End If
    End Sub
    ''' <summary>
    ''' Lays out the multiplication grid for NowStage in pixels and then sizes the form around it.
    ''' </summary>
    Private Sub FormSet()
        Dim OffSetY As Integer = 25                     'フォーム上面からコントールまでのY距離
        Dim OffSetX As Integer = 25                     'フォーム左面からコントールまでのX距離
        TxtHistory.ReadOnly = True                      '履歴欄をリードオンリーにする
        TxtHistory.BackColor = SystemColors.Window      'リードオンリーにすると背景がグレー色に成るのを通常に戻す
        ' Each cell is a 48-pixel square, and neighbours are placed LblSize - 1 = 47 pixels apart,
        ' so adjacent borders overlap by one pixel and draw as a single grid line.
        Dim LblSize As Integer = 48                   'ラベルの大きさ（直径）
        For Each n As Control In Me.Controls            '全てのコントロールを検査し、毎回以下の作業に入る
            If TypeOf n Is LabelEx Then
                n.ClientSize = New Size(LblSize, LblSize)   'ラベルのサイズを決める
                n.Font = New Font("メイリオ", 24)            'ラベルのフォントをメイリオ_24ポイントに決める
                Dim LX As LabelEx = DirectCast(n, LabelEx)      'タイプがLabelExの場合キャストする
                LX.TextAlign = ContentAlignment.MiddleCenter    'テキストの位置をミドルセンターに設定
                LX.BackColor = SystemColors.Window              '背景色をSystemColors.Windowに設定
            End If
        Next
        '--------------問題ボタンを所定の位置に置く-----------
        Dim BtnSize As New Size(90, 33)
        BtnQuestion.Size = BtnSize
        BtnJudge.Size = BtnSize
        ' With OffSetX = OffSetY = 25, the question button sits at (25, 25), and BtnJudge sits 20
        ' pixels past its 90-pixel width, at (135, 25).
        BtnQuestion.Location = New Point(OffSetX, OffSetY)
        BtnJudge.Location = New Point(BtnQuestion.Location.X + BtnQuestion.Width + 20, BtnQuestion.Location.Y)
        '--------------▼ 問題を表示させるラベルのクリア-------------
        For Each ClrLabel As Control In Me.Controls
            If TypeOf ClrLabel Is LabelEx AndAlso ClrLabel.Text <> "×" Then        '× ラベルの場合は "" でなくてもとの記号を残す
                ClrLabel.Text = ""
            End If
        Next
        '--------------▲ 問題を表示させるラベルのクリア-------------
        Select Case NowStage        '下段の問題文のみ表示
            ' The top row starts two button heights below the button, at 25 + 2 × 33 = 91; columns
            ' then step by 47 (25, 72, 119) and so do rows (91, 138, 185).
            Case 1, 2, 3, 4         '１けた掛け算
                'X軸は固定 Y軸BtnQuestionの下縁から
                'HundredsPlaceAのLabelの座標を決める、
                'HundredsPlaceはポジションX
                HundredsPlaceA.Location = New Point(OffSetX, BtnQuestion.Location.Y + (2 * BtnQuestion.Height))
                'TensPlaceAはTensPlaceのAであることを示し、
                'HundredsPlaceAの座標を求めその右隣に設置する
                TensPlaceA.Location = New Point(HundredsPlaceA.Location.X + LblSize - 1, HundredsPlaceA.Location.Y)
                'OnesPlaceAはOnesPlaceのAであることを示し、
                'TensPlaceAの座標を求めその右隣に設置する
                OnesPlaceA.Location = New Point(TensPlaceA.Location.X + LblSize - 1, TensPlaceA.Location.Y)
                'LblExSignは掛算であることを示している
                'HundredsPlaceAの左上の座標から「LblSize -1」縦軸上に下る
                LblExSign.Location = New Point(OffSetX, HundredsPlaceA.Location.Y + LblSize - 1)
                'TensPlaceBの座標は、LblExSign(x) + LblSize -1 を求めその右隣に設ける「縦の座標」は変わらない
                TensPlaceB.Location = New Point(LblExSign.Location.X + LblSize - 1, LblExSign.Location.Y)
                'OnesPlaceBの座標は、TensPlaceB(x) + LblSize -1 を求めその右隣に設ける「縦の座標」は変わらない
                OnesPlaceB.Location = New Point(TensPlaceB.Location.X + LblSize - 1, TensPlaceB.Location.Y)
                'LblLineはラインを示している
                LblLine1.BringToFront()
                LblLine1.Height = 3                              'ラインの高さを引く
                ' 3 × 48 - 2 = 142 = 48 + 47 + 47, exactly the span of three overlapping cells.
                LblLine1.Width = (LblSize * 3) - 2               'ラインの長さ（百の位のBの幅＋十の位のBの幅＋一の位のBの幅 - 2 ）
                LblLine1.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize - 1)  'ラインの座標を求める
                'HundredsPlaceAns(百の位の答え)座標を決める
                HundredsPlaceAns.Location = New Point(LblExSign.Location.X, LblLine1.Location.Y + 1)
                'TensPlaceAns(十の位の答え)座標を決める
                TensPlaceAns.Location = New Point(HundredsPlaceAns.Location.X + LblSize - 1, HundredsPlaceAns.Location.Y)
                'OnesPlaceAns(一の位の答え)座標を決める
                OnesPlaceAns.Location = New Point(TensPlaceAns.Location.X + LblSize - 1, TensPlaceAns.Location.Y)

                ' Stages 1 to 4 use a three-column grid, so every thousands cell, HundredsPlaceB,
                ' the C and D rows and the second line are hidden; no code in this class makes
                ' them visible again, and NowStage is fixed per form.
                ThousandsPlaceA.Visible = False
                ThousandsPlaceB.Visible = False
                HundredsPlaceB.Visible = False
                ThousandsPlaceC.Visible = False
                HundredsPlaceC.Visible = False
                TensPlaceC.Visible = False
                OnesPlaceC.Visible = False
                ThousandsPlaceD.Visible = False
                HundredsPlaceD.Visible = False
                TensPlaceD.Visible = False
                OnesPlaceD.Visible = False
                LblLine2.Visible = False
                ThousandsPlaceAns.Visible = False

            ' Three-digit by one-digit stages add a thousands column on the left, so rows have
            ' four cells and the line spans 4 × 48 - 3 = 189 = 48 + 3 × 47 pixels.
            Case 5, 6, 7
                ThousandsPlaceA.Location = New Point(OffSetX, BtnQuestion.Location.Y + (2 * BtnQuestion.Height))

                HundredsPlaceA.Location = New Point(ThousandsPlaceA.Location.X + LblSize - 1, ThousandsPlaceA.Location.Y)

                TensPlaceA.Location = New Point(HundredsPlaceA.Location.X + LblSize - 1, HundredsPlaceA.Location.Y)

                OnesPlaceA.Location = New Point(TensPlaceA.Location.X + LblSize - 1, TensPlaceA.Location.Y)

                LblExSign.Location = New Point(OffSetX, ThousandsPlaceA.Location.Y + LblSize - 1)

                HundredsPlaceB.Location = New Point(LblExSign.Location.X + LblSize - 1, LblExSign.Location.Y)

                TensPlaceB.Location = New Point(HundredsPlaceB.Location.X + LblSize - 1, HundredsPlaceB.Location.Y)

                OnesPlaceB.Location = New Point(TensPlaceB.Location.X + LblSize - 1, TensPlaceB.Location.Y)

                LblLine1.BringToFront()
                LblLine1.Height = 3
                LblLine1.Width = (LblSize * 4) - 3
                LblLine1.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize - 1)

                ThousandsPlaceAns.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize + 1)

                HundredsPlaceAns.Location = New Point(ThousandsPlaceAns.Location.X + LblSize - 1, ThousandsPlaceAns.Location.Y)

                TensPlaceAns.Location = New Point(HundredsPlaceAns.Location.X + LblSize - 1, HundredsPlaceAns.Location.Y)
                OnesPlaceAns.Location = New Point(TensPlaceAns.Location.X + LblSize - 1, TensPlaceAns.Location.Y)

                ' With a one-digit multiplier, a single answer row below LblLine1 is enough, so
                ' the C and D rows and LblLine2 stay hidden.
                ThousandsPlaceB.Visible = False
                ThousandsPlaceC.Visible = False
                HundredsPlaceC.Visible = False
                TensPlaceC.Visible = False
                OnesPlaceC.Visible = False
                ThousandsPlaceD.Visible = False
                HundredsPlaceD.Visible = False
                TensPlaceD.Visible = False
                OnesPlaceD.Visible = False
                LblLine2.Visible = False

            Case 8, 9, 10 '２けた掛け算（答えは３けた表示)
                'X軸は固定 Y軸BtnQuestionの下縁から
                'HundredsPlaceのLabelの座標を決める、HundredPlaceはポジションX
                HundredsPlaceA.Location = New Point(OffSetX, BtnQuestion.Location.Y + (2 * BtnQuestion.Height))
                'TensPlaceAはTensPlaceのAであることを示し、HundredsPlaceAの座標を求めその右隣に設置する
                TensPlaceA.Location = New Point(HundredsPlaceA.Location.X + LblSize - 1, HundredsPlaceA.Location.Y)
                'OnesPlaceAはOnesPlaceのAであることを示し、TensPlaceAの座標を求めその右隣に設置する
                OnesPlaceA.Location = New Point(TensPlaceA.Location.X + LblSize - 1, TensPlaceA.Location.Y)
                'LblExSignは掛算であることを示している
                'OnesPlaceAの座標から「LblSize -1」縦軸上に下る
                LblExSign.Location = New Point(OffSetX, OnesPlaceA.Location.Y + LblSize - 1)
                'TensPlaceBの座標は、LblExSignの右隣に設けるため「縦の座標」は変わらない
                TensPlaceB.Location = New Point(LblExSign.Location.X + LblSize - 1, LblExSign.Location.Y)
                'OnesPlaceBの座標は、TensPlaceBの右隣に設ける。「縦の座標」は変わらない
                OnesPlaceB.Location = New Point(TensPlaceB.Location.X + LblSize - 1, TensPlaceB.Location.Y)
                'LblLineはラインを示している
                LblLine1.BringToFront()
                LblLine1.Height = 3                'ラインの高さ幅を求める
                LblLine1.Width = (LblSize * 3) - 2      'ラインの長さ（百の位のBの幅 ＋ 十の位のBの幅 ＋ 一の位のBの幅 - 2 ）
                LblLine1.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize - 1)    'ラインの座標を求める
                ' The C and D rows sit between the two lines as working rows the pupil can fill
                ' in; Judge never reads them, only the Ans row under LblLine2.
                HundredsPlaceC.Location = New Point(OffSetX, LblLine1.Location.Y + 1)
                TensPlaceC.Location = New Point(HundredsPlaceC.Location.X + LblSize - 1, HundredsPlaceC.Location.Y)
                OnesPlaceC.Location = New Point(TensPlaceC.Location.X + LblSize - 1, TensPlaceC.Location.Y)

                HundredsPlaceD.Location = New Point(OffSetX, HundredsPlaceC.Location.Y + LblSize - 1)

                TensPlaceD.Location = New Point(HundredsPlaceD.Location.X + LblSize - 1, HundredsPlaceD.Location.Y)
                OnesPlaceD.Location = New Point(TensPlaceD.Location.X + LblSize - 1, TensPlaceD.Location.Y)

                LblLine2.BringToFront()
                LblLine2.Height = 3                 'ラインの高さを引く
                LblLine2.Width = (LblSize * 3) - 2 'ラインの長さ（百の位のBの幅 ＋ 十の位のBの幅 ＋ 一の位のBの幅 - 2 ）
                LblLine2.Location = New Point(OffSetX, HundredsPlaceD.Location.Y + LblSize - 1) 'ラインの座標を求める

                'HundredsPlaceAns(百の位の答え)座標を決める
                HundredsPlaceAns.Location = New Point(OffSetX, LblLine2.Location.Y + 1)
                'TensPlaceAns(十の位の答え)座標を決める
                TensPlaceAns.Location = New Point(HundredsPlaceAns.Location.X + LblSize - 1, HundredsPlaceAns.Location.Y)
                'OnesPlaceAns(一の位の答え)座標を決める
                OnesPlaceAns.Location = New Point(TensPlaceAns.Location.X + LblSize - 1, TensPlaceAns.Location.Y)

                ' The multiplier has only tens and ones here, so HundredsPlaceB and every
                ' thousands cell are hidden.
                ThousandsPlaceA.Visible = False
                ThousandsPlaceB.Visible = False
                HundredsPlaceB.Visible = False
                ThousandsPlaceC.Visible = False
                ThousandsPlaceD.Visible = False
                ThousandsPlaceAns.Visible = False
            ' For two-digit by two-digit with a four-digit answer, ThousandsPlaceB takes the left
            ' of the multiplier row and LblExSign moves to the second column (x = 72), leaving the
            ' sign next to TensPlaceB and OnesPlaceB while HundredsPlaceB is hidden.
            Case 11

                ThousandsPlaceA.Location = New Point(OffSetX, BtnQuestion.Location.Y + (2 * BtnQuestion.Height))

                HundredsPlaceA.Location = New Point(ThousandsPlaceA.Location.X + LblSize - 1, ThousandsPlaceA.Location.Y)

                TensPlaceA.Location = New Point(HundredsPlaceA.Location.X + LblSize - 1, HundredsPlaceA.Location.Y)

                OnesPlaceA.Location = New Point(TensPlaceA.Location.X + LblSize - 1, TensPlaceA.Location.Y)

                ThousandsPlaceB.Location = New Point(OffSetX, ThousandsPlaceA.Location.Y + LblSize - 1)

                LblExSign.Location = New Point(ThousandsPlaceB.Location.X + LblSize - 1, ThousandsPlaceB.Location.Y)

                TensPlaceB.Location = New Point(LblExSign.Location.X + LblSize - 1, LblExSign.Location.Y)

                OnesPlaceB.Location = New Point(TensPlaceB.Location.X + LblSize - 1, TensPlaceB.Location.Y)

                LblLine1.BringToFront()
                LblLine1.Height = 3
                LblLine1.Width = (LblSize * 4) - 3
                LblLine1.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize - 1)

                ThousandsPlaceC.Location = New Point(OffSetX, ThousandsPlaceB.Location.Y + LblSize + 1)

                HundredsPlaceC.Location = New Point(ThousandsPlaceC.Location.X + LblSize - 1, ThousandsPlaceC.Location.Y)

                TensPlaceC.Location = New Point(HundredsPlaceC.Location.X + LblSize - 1, HundredsPlaceC.Location.Y)

                OnesPlaceC.Location = New Point(TensPlaceC.Location.X + LblSize - 1, TensPlaceC.Location.Y)

                ThousandsPlaceD.Location = New Point(OffSetX, HundredsPlaceC.Location.Y + LblSize - 1)

                HundredsPlaceD.Location = New Point(ThousandsPlaceD.Location.X + LblSize - 1, ThousandsPlaceD.Location.Y)

                TensPlaceD.Location = New Point(HundredsPlaceD.Location.X + LblSize - 1, HundredsPlaceD.Location.Y)

                OnesPlaceD.Location = New Point(TensPlaceD.Location.X + LblSize - 1, TensPlaceD.Location.Y)

                LblLine2.BringToFront()
                LblLine2.Height = 4
                LblLine2.Width = (LblSize * 4) - 3
                LblLine2.Location = New Point(OffSetX, ThousandsPlaceD.Location.Y + LblSize - 1)

                ThousandsPlaceAns.Location = New Point(OffSetX, ThousandsPlaceD.Location.Y + LblSize + 1)

                HundredsPlaceAns.Location = New Point(ThousandsPlaceAns.Location.X + LblSize - 1, ThousandsPlaceAns.Location.Y)

                TensPlaceAns.Location = New Point(HundredsPlaceAns.Location.X + LblSize - 1, HundredsPlaceAns.Location.Y)

                OnesPlaceAns.Location = New Point(TensPlaceAns.Location.X + LblSize - 1, TensPlaceAns.Location.Y)

                HundredsPlaceB.Visible = False

            ' Three-digit by two-digit uses the same four-column grid as stage 11, but the sign
            ' returns to the left column, HundredsPlaceB is shown and ThousandsPlaceB is hidden.
            Case 12
                ThousandsPlaceA.Location = New Point(OffSetX, BtnQuestion.Location.Y + (2 * BtnQuestion.Height))

                HundredsPlaceA.Location = New Point(ThousandsPlaceA.Location.X + LblSize - 1, ThousandsPlaceA.Location.Y)

                TensPlaceA.Location = New Point(HundredsPlaceA.Location.X + LblSize - 1, HundredsPlaceA.Location.Y)

                OnesPlaceA.Location = New Point(TensPlaceA.Location.X + LblSize - 1, TensPlaceA.Location.Y)

                LblExSign.Location = New Point(OffSetX, ThousandsPlaceA.Location.Y + LblSize - 1)

                HundredsPlaceB.Location = New Point(LblExSign.Location.X + LblSize - 1, LblExSign.Location.Y)

                TensPlaceB.Location = New Point(HundredsPlaceB.Location.X + LblSize - 1, HundredsPlaceB.Location.Y)

                OnesPlaceB.Location = New Point(TensPlaceB.Location.X + LblSize - 1, TensPlaceB.Location.Y)

                LblLine1.BringToFront()
                LblLine1.Height = 3
                LblLine1.Width = (LblSize * 4) - 3
                LblLine1.Location = New Point(OffSetX, LblExSign.Location.Y + LblSize - 1)

                ThousandsPlaceC.Location = New Point(OffSetX, LblLine1.Location.Y + 1)

                HundredsPlaceC.Location = New Point(ThousandsPlaceC.Location.X + LblSize - 1, ThousandsPlaceC.Location.Y)
                TensPlaceC.Location = New Point(HundredsPlaceC.Location.X + LblSize - 1, HundredsPlaceC.Location.Y)

                OnesPlaceC.Location = New Point(TensPlaceC.Location.X + LblSize - 1, TensPlaceC.Location.Y)

                ThousandsPlaceD.Location = New Point(OffSetX, HundredsPlaceC.Location.Y + LblSize - 1)

                HundredsPlaceD.Location = New Point(ThousandsPlaceD.Location.X + LblSize - 1, ThousandsPlaceD.Location.Y)

                TensPlaceD.Location = New Point(HundredsPlaceD.Location.X + LblSize - 1, HundredsPlaceD.Location.Y)

                OnesPlaceD.Location = New Point(TensPlaceD.Location.X + LblSize - 1, TensPlaceD.Location.Y)

                LblLine2.BringToFront()
                LblLine2.Height = 4
                LblLine2.Width = (LblSize * 4) - 3
                LblLine2.Location = New Point(OffSetX, ThousandsPlaceD.Location.Y + LblSize - 1)

                ThousandsPlaceAns.Location = New Point(OffSetX, LblLine2.Location.Y + 1)

                HundredsPlaceAns.Location = New Point(ThousandsPlaceAns.Location.X + LblSize - 1, ThousandsPlaceAns.Location.Y)

                TensPlaceAns.Location = New Point(HundredsPlaceAns.Location.X + LblSize - 1, HundredsPlaceAns.Location.Y)

                OnesPlaceAns.Location = New Point(TensPlaceAns.Location.X + LblSize - 1, TensPlaceAns.Location.Y)

                ThousandsPlaceB.Visible = False
        End Select
        ' OnesPlaceA is in the rightmost grid column in every layout, so starting 100 pixels past
        ' its right edge keeps the status and history column clear of the grid at any stage.
        LblProgress.Location = New Point(OnesPlaceA.Location.X + OnesPlaceA.Width + 100, BtnQuestion.Location.Y)        'LblProgressの座標を決める
        LblProgress.Text = ""
        TxtHistory.Location = New Point(LblProgress.Location.X, LblProgress.Location.Y + LblProgress.Height)          'TxtHistoryの座標を決める
        ' The history box is 140 pixels wide and reaches down to the bottom edge of the answer
        ' row, so its height follows the stage's number of rows.
        TxtHistory.Size = New Size(140, (OnesPlaceAns.Location.Y + OnesPlaceAns.Height) - TxtHistory.Location.Y)
        ' The client area leaves an OffSetX margin right of the history box and an OffSetY margin
        ' below the answer row.
        Me.ClientSize = New Size(TxtHistory.Location.X + TxtHistory.Width + OffSetX, OnesPlaceAns.Location.Y + OnesPlaceAns.Height + OffSetY)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle        'フォームの境界線を固定とする
        ' MaximumSize is set to the outer size just computed, so the window cannot grow beyond the
        ' laid-out grid.
        Me.MaximumSize = Me.Size

    End Sub
    'ラベルマウスのクリックイベント   ラベル_Mouse_Click     ' LblはClickしたラベルであり、TenKeyはFormSoftwareKeyで押されたボタン
    '▼左クリックの場合は左クリックしたラベルのTextに（FormSoftwareKeyの）TenKeyのTextを埋める
    '▼右クリックの場合は右クリックするラベル内（子）にBackColorを透明にしたラベルを生成し（液晶保護フィルムにシールを張る如き）
    '▼その子ラベルの右下部分にTenKeyのTextを表し、且つ生成されたラベルにもMouse_Clickイベントを認識するハンドラを与える
    Private Sub LblMouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Clicks are ignored until SetQuestion has put a question on screen.
        If PermitFSK = False Then Exit Sub

        Dim MTmp As LabelEx = DirectCast(sender, LabelEx)
        Dim MClkLbl As LabelEx

        ' A transparent background marks a note label made by a right click, because FormSet and
        ' SetQuestion give form-level cells SystemColors.Window; the note is disposed, so clicking
        ' a note removes it and the action applies to its parent cell.
        If MTmp.BackColor = Color.Transparent Then         '子ラベルの場合は親ラベルをFormSoftwareKey（画面キーボード）の出力場所とする
            MClkLbl = DirectCast(MTmp.Parent, LabelEx)
            MTmp.Dispose()
        Else
            MClkLbl = MTmp                                   'ラベル自身をFormSoftwareKey（画面キーボード）の出力場所とする
        End If

        ' Left clicks never overwrite the sign or a cell tagged "-" by SetQuestion, but
        ' right-click notes are still allowed on them; Is compares references and matches because
        ' the Tag holds the same "-" literal.
        If e.Button = MouseButtons.Left AndAlso MClkLbl.Text = "×" Then Exit Sub
        If e.Button = MouseButtons.Left AndAlso MClkLbl.Tag Is "-" Then Exit Sub

        ' The keypad opens modally just right of the clicked cell, in screen coordinates, with
        ' BtnBackSlash disabled, and this handler waits until it closes.
        With FormSoftwareKey
            .BtnBackSlash.Enabled = False
            Dim LblPoint As Point = Me.PointToScreen(MClkLbl.Location)
            .StartPosition = FormStartPosition.Manual
            .Left = LblPoint.X + MClkLbl.Width
            .Top = LblPoint.Y + 1
            .ShowDialog()
            .Dispose()
            TenKey = .TenKey             'TenKeyにはFormSoftwareKeyで押されたボタンが収容されている
        End With

        ' A right click adds a small gray note in the cell's bottom-right corner instead of
        ' changing its Text, so a digit can be noted without altering the cell's value.
        If e.Button = MouseButtons.Right Then       'マウス右ボタンを押したときの作動
            Select Case TenKey.Text                 '数字なら答えを入力するラベルを生成する
                ' Any other key creates no note, so right-clicking an existing note and choosing
                ' such a key simply erases it, since the note was already disposed above.
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "×"             'マウス右ボタンを一度目押し
                    Dim AnsTmp As New LabelEx               '答え用ラベルを「サブコントロール」として作成
                    With AnsTmp
                        ' As a child of the cell, the note is not part of the cell's Text that
                        ' Judge reads, and SetQuestion's loop over each control's children removes
                        ' it.
                        .Parent = MClkLbl
                        .Location = New Point(0, 0)         '位置は親ラベルの左上
                        .Size = New Size(MClkLbl.Width, MClkLbl.Height) '大きさを親ラベルと同じに
                        .CustomBorderColor = Color.DodgerBlue           '境界線色をドジャースブルーに
                        .BackColor = Color.Transparent
                        .ForeColor = Color.Gray                        'フォントカラーを灰色に
                        .Font = New Font("メイリオ", 10)
                        .TextAlign = ContentAlignment.BottomRight       '文字位置は右下隅
                        .Text = TenKey.Text                             '値をセットする
                    End With
                    ' Without this handler the note would not react to clicks, and the removal or
                    ' replacement branch above could never reach it.
                    AddHandler AnsTmp.MouseClick, AddressOf LblMouseClick   '新規に生成したラベルにも、本サブルーチンを呼ぶハンドルを与える
            End Select
        ElseIf e.Button = MouseButtons.Left AndAlso Not (MClkLbl.Tag Is "-") Then  'マウス左ボタンダウン時の処理
            Select Case TenKey.Text
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "×"             'マウス左ボタンを一度目押し
                    MClkLbl.Text = TenKey.Text
            End Select
        End If

    End Sub
    '問題表示
    Private Sub SetQuestion(sender As Object, e As EventArgs) Handles BtnQuestion.Click

        BtnQuestion.Enabled = False
        BtnJudge.Enabled = True

        For Each n As Control In Me.Controls
            If TypeOf n Is LabelEx Then
                If n IsNot LblExSign Then                   '掛け算の記号以外のLabelの場合
                    n.Text = ""
                    n.BackColor = SystemColors.Window
                End If
            End If
            ' This inner loop runs for every control, not only LabelEx, and disposes the note
            ' labels created on that cell by right clicks.
            For Each SubLbl As Control In n.Controls        '右クリックで生成した子ラベルを開放する
                SubLbl.Dispose()
            Next
        Next
        ' QNmbr is 1-based, so the first round shows "1 問目".
        LblProgress.Text = QNmbr.ToString & " 問目"
        Select Case NowStage                'ステージに応じた問題を出すための処理
            Case 1, 2, 3, 4                             '２けた × １けたの問題を分解「十の位」「一の位」「１けた」をセットする
                ' Splitting on "×" turns "23×3" into {"23", "3"}, giving TensPlaceA 2, OnesPlaceA
                ' 3 and OnesPlaceB 3; the left part is read as exactly two characters.
                Dim QuesBuff() As String = Question(QNmbr - 1).Split("×")       '問題を分解し配列に格納
                Dim QNum As String = QuesBuff(0)                                '「×」の左にある「２けた」をQNumへ
                Dim QPer As String = QuesBuff(1)                                '「×」の右にある「１けた」をQPerへ
                TensPlaceA.Text = QNum.Substring(0, 1)                          '「？▲」の「？」
                OnesPlaceA.Text = QNum.Substring(1)                             '「？▲」の「▲」
                OnesPlaceB.Text = QPer                                          '掛ける数の一の位の値を入れる
            Case 5, 6, 7
                Dim QuesBuff() As String = Question(QNmbr - 1).Split("×")
                Dim QNum As String = QuesBuff(0)
                Dim QPer As String = QuesBuff(1)

                ' For example "123×4" puts 1, 2 and 3 into the hundreds, tens and ones cells of
                ' the A row.
                HundredsPlaceA.Text = QNum.Substring(0, 1)

                TensPlaceA.Text = QNum.Substring(1, 1)

                OnesPlaceA.Text = QNum.Substring(2)

                OnesPlaceB.Text = QPer            '掛ける数の一の位の値を入れる

            Case 8, 9, 10 '２けた掛け算（答えは３けた表示)
                Dim QuesBuff() As String = Question(QNmbr - 1).Split("×")
                Dim QNum As String = QuesBuff(0)
                Dim QPer As String = QuesBuff(1)

                ' For example "23×45" fills TensPlaceA 2, OnesPlaceA 3, TensPlaceB 4 and
                ' OnesPlaceB 5.
                TensPlaceA.Text = QNum.Substring(0, 1)
                OnesPlaceA.Text = QNum.Substring(1)
                TensPlaceB.Text = QPer.Substring(0, 1)
                OnesPlaceB.Text = QPer.Substring(1)

            Case 11

                Dim QuesBuff() As String = Question(QNmbr - 1).Split("×")
                Dim QNum As String = QuesBuff(0)
                Dim QPer As String = QuesBuff(1)

                ' Filled the same way as stages 8 to 10; in the four-column grid, ThousandsPlaceA
                ' and HundredsPlaceA stay blank.
                TensPlaceA.Text = QNum.Substring(0, 1)

                OnesPlaceA.Text = QNum.Substring(1)
                TensPlaceB.Text = QPer.Substring(0, 1)

                OnesPlaceB.Text = QPer.Substring(1)
            Case 12

                Dim QuesBuff() As String = Question(QNmbr - 1).Split("×")
                Dim QNum As String = QuesBuff(0)
                Dim QPer As String = QuesBuff(1)

                ' For example "123×45" puts 1, 2, 3 across the A row and 4, 5 in TensPlaceB and
                ' OnesPlaceB, leaving HundredsPlaceB blank.
                HundredsPlaceA.Text = QNum.Substring(0, 1)

                TensPlaceA.Text = QNum.Substring(1, 1)

                OnesPlaceA.Text = QNum.Substring(2)
                TensPlaceB.Text = QPer.Substring(0, 1)

                OnesPlaceB.Text = QPer.Substring(1)
        End Select
        ' Tags every form control by the last letter of its name: "OnesPlaceA" ends in A and gets
        ' "-", as does the sign cell, so LblMouseClick refuses left-click edits there;
        ' "OnesPlaceAns" ends in s, so answer, C and D cells get "" and stay editable.
        For Each n As Control In Me.Controls
            Dim L As String = n.Name.Substring(n.Name.Length - 1, 1)
            If L = "A" OrElse L = "B" OrElse n.Text = "×" Then
                n.Tag = "-"
            Else
                n.Tag = ""
            End If
        Next
        ' Focus goes to the ones cell of the answer row, and PermitFSK is raised last, after the
        ' question is fully on screen.
        OnesPlaceAns.Select()
        PermitFSK = True

    End Sub
    '答え合わせ
    Private Sub Judge(sender As Object, e As EventArgs) Handles BtnJudge.Click
        BtnJudge.Enabled = False

        ' Both WAV files are loaded from a Parts folder beside the executable.
        Dim GoodSound As New System.Media.SoundPlayer(Application.StartupPath & "\Parts\good.wav")
        Dim BadSound As New System.Media.SoundPlayer(Application.StartupPath & "\Parts\bad.wav")

        Dim UserAnswer As String = ""             'UserAnswerにユーザーの解答を格納
        'ステージに応じて解答の作成
        Select Case NowStage
            Case 1, 2
                UserAnswer = TensPlaceAns.Text & OnesPlaceAns.Text
            Case 3, 4, 5, 6
                UserAnswer = HundredsPlaceAns.Text & TensPlaceAns.Text & OnesPlaceAns.Text
            Case 7
                UserAnswer = ThousandsPlaceAns.Text & HundredsPlaceAns.Text & TensPlaceAns.Text & OnesPlaceAns.Text
            Case 8, 9, 10
                UserAnswer = HundredsPlaceAns.Text & TensPlaceAns.Text & OnesPlaceAns.Text
            Case 11, 12
                UserAnswer = ThousandsPlaceAns.Text & HundredsPlaceAns.Text & TensPlaceAns.Text & OnesPlaceAns.Text
        End Select
        ' Exact string comparison with the stored answer; for "23×3", tens cell 6 and ones cell 9
        ' give "69".
        If UserAnswer = Answer(QNmbr - 1) Then      '該当問題の解答と比べ正解と判断した場合の処理
            GoodSound.Play()
            GoodSound.Dispose()
            ' Each history line looks like "23×3=69  ○", with × in place of ○ for a wrong answer.
            TxtHistory.AppendText(Question(QNmbr - 1) & "=" & UserAnswer & Space(2) & "○" & ControlChars.CrLf)
            CorrectAnsCount += 1
        Else                    '不正解の場合の処理
            BadSound.Play()
            BadSound.Dispose()
            TxtHistory.AppendText(Question(QNmbr - 1) & "=" & UserAnswer & Space(2) & "×" & ControlChars.CrLf)
        End If
        If QNmbr = LastQuestionNmbr Then      '終了処理
            ' Integer division truncates: 7 right out of 10 gives 700 \ 10 = 70, and 2 out of 3
            ' gives 200 \ 3 = 66.
            Dim ResultRate As Integer = (100 * CorrectAnsCount) \ LastQuestionNmbr
            ' Appends one line per finished session to result.txt in Shift_JIS, for example
            ' "3,7,10" for stage 3 with 7 of 10 right.
            Dim sw As New System.IO.StreamWriter(Application.StartupPath & "\Parts\result.txt", True, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(NowStage.ToString & "," & CorrectAnsCount.ToString & "," & LastQuestionNmbr.ToString)       'ステージ番号,正解数,解答数
            sw.Close()
            ' FormTryOrNot opens modeless, owned by this form and placed at its right edge; only a
            ' score of exactly 100 gets the praise message.
            With FormTryOrNot
                If ResultRate = 100 Then
                    .lblMsg.Text = "おしまいだよ。 " & ResultRate & " 点です。" & ControlChars.CrLf & "がんばったね。" & ControlChars.CrLf & "もう一度 やりますか？"
                Else
                    .lblMsg.Text = "おしまいだよ。 " & ResultRate & " 点です。" & ControlChars.CrLf & "もうすこし がんばろうね。" & ControlChars.CrLf & "もう一度 やりますか？"
                End If
                .StartPosition = FormStartPosition.Manual
                .ControlBox = False
                .Size = New Size(315, 200)
                .Location = New Point(Me.Location.X + Me.Width, Me.Location.Y)
                .Show(Me)
            End With

            ' ChallengeTimes is indexed by stage - 1; the whole array is then rewritten over
            ' ChallengeTimes.txt, one "stage,count" line per entry, such as "3,5".
            FormMain.ChallengeTimes(NowStage - 1) += 1
            sw = New System.IO.StreamWriter(Application.StartupPath & "\Parts\ChallengeTimes.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
            For i As Integer = 0 To FormMain.ChallengeTimes.Length - 1
                sw.WriteLine((i + 1).ToString & "," & FormMain.ChallengeTimes(i).ToString)
            Next
            sw.Close()
            ' After the last question both buttons stay disabled, so no further round can start on
            ' this form, while PermitFSK stays True.
            BtnQuestion.Enabled = False
            BtnJudge.Enabled = False

        Else
            ' For a non-final question only BtnQuestion is re-enabled; QNmbr moves on and
            ' PermitFSK drops, so the marked grid can't be edited before SetQuestion runs again.
            BtnQuestion.Enabled = True
            BtnQuestion.Select()

            QNmbr += 1
            PermitFSK = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the caret of the read-only history box when it is clicked, using the HideCaret
    ''' function declared from user32 at the top of the class, so no insertion point shows in the
    ''' log.
    ''' </summary>
    Private Sub History_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtHistory.MouseDown
        HideCaret(TxtHistory.Handle)
    End Sub

    ''' <summary>
    ''' Covers focus that reaches the history box without a mouse click, hiding its caret the same
    ''' way.
    ''' </summary>
    Private Sub TxtHistory_GotFocus(sender As Object, e As EventArgs) Handles TxtHistory.GotFocus
        HideCaret(TxtHistory.Handle)
    End Sub
End Class
