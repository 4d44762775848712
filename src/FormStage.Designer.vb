<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormStage
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStage))
        Me.LblProgress = New System.Windows.Forms.Label()
        Me.TxtHistory = New System.Windows.Forms.TextBox()
        Me.BtnJudge = New System.Windows.Forms.Button()
        Me.BtnQuestion = New System.Windows.Forms.Button()
        Me.LblLine1 = New System.Windows.Forms.Label()
        Me.ThousandsPlaceA = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.OnesPlaceAns = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.TensPlaceAns = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.HundredsPlaceAns = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.ThousandsPlaceAns = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.TensPlaceB = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.OnesPlaceB = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.OnesPlaceA = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.LblExSign = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.HundredsPlaceB = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.TensPlaceA = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.HundredsPlaceA = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.ThousandsPlaceB = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.ThousandsPlaceC = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.TensPlaceC = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.OnesPlaceC = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.HundredsPlaceC = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.ThousandsPlaceD = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.TensPlaceD = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.OnesPlaceD = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.HundredsPlaceD = New Global.小学３年算数かけ算の筆算.LabelEx()
        Me.LblLine2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblProgress
        '
        Me.LblProgress.AutoSize = True
        Me.LblProgress.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblProgress.Location = New System.Drawing.Point(442, 87)
        Me.LblProgress.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.Size = New System.Drawing.Size(75, 18)
        Me.LblProgress.TabIndex = 105
        Me.LblProgress.Text = "LblProgress"
        '
        'TxtHistory
        '
        Me.TxtHistory.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtHistory.Location = New System.Drawing.Point(445, 126)
        Me.TxtHistory.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.TxtHistory.Multiline = True
        Me.TxtHistory.Name = "TxtHistory"
        Me.TxtHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtHistory.Size = New System.Drawing.Size(148, 324)
        Me.TxtHistory.TabIndex = 104
        '
        'BtnJudge
        '
        Me.BtnJudge.Location = New System.Drawing.Point(144, 27)
        Me.BtnJudge.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnJudge.Name = "BtnJudge"
        Me.BtnJudge.Size = New System.Drawing.Size(90, 33)
        Me.BtnJudge.TabIndex = 102
        Me.BtnJudge.Text = "答あわせ"
        Me.BtnJudge.UseVisualStyleBackColor = True
        '
        'BtnQuestion
        '
        Me.BtnQuestion.Location = New System.Drawing.Point(23, 27)
        Me.BtnQuestion.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnQuestion.Name = "BtnQuestion"
        Me.BtnQuestion.Size = New System.Drawing.Size(90, 33)
        Me.BtnQuestion.TabIndex = 101
        Me.BtnQuestion.Text = "問題"
        Me.BtnQuestion.UseVisualStyleBackColor = True
        '
        'LblLine1
        '
        Me.LblLine1.BackColor = System.Drawing.SystemColors.ControlText
        Me.LblLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLine1.Location = New System.Drawing.Point(37, 233)
        Me.LblLine1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblLine1.Name = "LblLine1"
        Me.LblLine1.Size = New System.Drawing.Size(220, 2)
        Me.LblLine1.TabIndex = 118
        '
        'ThousandsPlaceA
        '
        Me.ThousandsPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.ThousandsPlaceA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThousandsPlaceA.Location = New System.Drawing.Point(31, 113)
        Me.ThousandsPlaceA.Name = "ThousandsPlaceA"
        Me.ThousandsPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.ThousandsPlaceA.TabIndex = 123
        Me.ThousandsPlaceA.Text = "ThA"
        '
        'OnesPlaceAns
        '
        Me.OnesPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.OnesPlaceAns.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OnesPlaceAns.Location = New System.Drawing.Point(201, 420)
        Me.OnesPlaceAns.Name = "OnesPlaceAns"
        Me.OnesPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.OnesPlaceAns.TabIndex = 122
        Me.OnesPlaceAns.Text = "OnAns"
        '
        'TensPlaceAns
        '
        Me.TensPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.TensPlaceAns.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TensPlaceAns.Location = New System.Drawing.Point(145, 420)
        Me.TensPlaceAns.Name = "TensPlaceAns"
        Me.TensPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.TensPlaceAns.TabIndex = 121
        Me.TensPlaceAns.Text = "TeAns"
        '
        'HundredsPlaceAns
        '
        Me.HundredsPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.HundredsPlaceAns.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HundredsPlaceAns.Location = New System.Drawing.Point(89, 420)
        Me.HundredsPlaceAns.Name = "HundredsPlaceAns"
        Me.HundredsPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.HundredsPlaceAns.TabIndex = 120
        Me.HundredsPlaceAns.Text = "HuAns"
        '
        'ThousandsPlaceAns
        '
        Me.ThousandsPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.ThousandsPlaceAns.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThousandsPlaceAns.Location = New System.Drawing.Point(35, 420)
        Me.ThousandsPlaceAns.Name = "ThousandsPlaceAns"
        Me.ThousandsPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.ThousandsPlaceAns.TabIndex = 119
        Me.ThousandsPlaceAns.Text = "ThAns"
        '
        'TensPlaceB
        '
        Me.TensPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.TensPlaceB.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TensPlaceB.Location = New System.Drawing.Point(145, 172)
        Me.TensPlaceB.Name = "TensPlaceB"
        Me.TensPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.TensPlaceB.TabIndex = 117
        Me.TensPlaceB.Text = "TeB"
        '
        'OnesPlaceB
        '
        Me.OnesPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.OnesPlaceB.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OnesPlaceB.Location = New System.Drawing.Point(202, 172)
        Me.OnesPlaceB.Name = "OnesPlaceB"
        Me.OnesPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.OnesPlaceB.TabIndex = 116
        Me.OnesPlaceB.Text = "OnB"
        '
        'OnesPlaceA
        '
        Me.OnesPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.OnesPlaceA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OnesPlaceA.Location = New System.Drawing.Point(199, 113)
        Me.OnesPlaceA.Name = "OnesPlaceA"
        Me.OnesPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.OnesPlaceA.TabIndex = 111
        Me.OnesPlaceA.Text = "OnA"
        '
        'LblExSign
        '
        Me.LblExSign.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExSign.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExSign.Location = New System.Drawing.Point(366, 108)
        Me.LblExSign.Name = "LblExSign"
        Me.LblExSign.Size = New System.Drawing.Size(53, 50)
        Me.LblExSign.TabIndex = 110
        Me.LblExSign.Text = "×"
        '
        'HundredsPlaceB
        '
        Me.HundredsPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.HundredsPlaceB.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HundredsPlaceB.Location = New System.Drawing.Point(89, 172)
        Me.HundredsPlaceB.Name = "HundredsPlaceB"
        Me.HundredsPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.HundredsPlaceB.TabIndex = 109
        Me.HundredsPlaceB.Text = "HuB"
        '
        'TensPlaceA
        '
        Me.TensPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.TensPlaceA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TensPlaceA.Location = New System.Drawing.Point(143, 113)
        Me.TensPlaceA.Name = "TensPlaceA"
        Me.TensPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.TensPlaceA.TabIndex = 108
        Me.TensPlaceA.Text = "TeA"
        '
        'HundredsPlaceA
        '
        Me.HundredsPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.HundredsPlaceA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HundredsPlaceA.Location = New System.Drawing.Point(87, 113)
        Me.HundredsPlaceA.Name = "HundredsPlaceA"
        Me.HundredsPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.HundredsPlaceA.TabIndex = 107
        Me.HundredsPlaceA.Text = "HuA"
        '
        'ThousandsPlaceB
        '
        Me.ThousandsPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.ThousandsPlaceB.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThousandsPlaceB.Location = New System.Drawing.Point(33, 172)
        Me.ThousandsPlaceB.Name = "ThousandsPlaceB"
        Me.ThousandsPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.ThousandsPlaceB.TabIndex = 124
        Me.ThousandsPlaceB.Text = "ThB"
        '
        'ThousandsPlaceC
        '
        Me.ThousandsPlaceC.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.ThousandsPlaceC.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThousandsPlaceC.Location = New System.Drawing.Point(35, 247)
        Me.ThousandsPlaceC.Name = "ThousandsPlaceC"
        Me.ThousandsPlaceC.Size = New System.Drawing.Size(50, 50)
        Me.ThousandsPlaceC.TabIndex = 128
        Me.ThousandsPlaceC.Text = "ThC"
        '
        'TensPlaceC
        '
        Me.TensPlaceC.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.TensPlaceC.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TensPlaceC.Location = New System.Drawing.Point(147, 247)
        Me.TensPlaceC.Name = "TensPlaceC"
        Me.TensPlaceC.Size = New System.Drawing.Size(50, 50)
        Me.TensPlaceC.TabIndex = 127
        Me.TensPlaceC.Text = "TeC"
        '
        'OnesPlaceC
        '
        Me.OnesPlaceC.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.OnesPlaceC.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OnesPlaceC.Location = New System.Drawing.Point(204, 247)
        Me.OnesPlaceC.Name = "OnesPlaceC"
        Me.OnesPlaceC.Size = New System.Drawing.Size(50, 50)
        Me.OnesPlaceC.TabIndex = 126
        Me.OnesPlaceC.Text = "OnC"
        '
        'HundredsPlaceC
        '
        Me.HundredsPlaceC.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.HundredsPlaceC.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HundredsPlaceC.Location = New System.Drawing.Point(91, 247)
        Me.HundredsPlaceC.Name = "HundredsPlaceC"
        Me.HundredsPlaceC.Size = New System.Drawing.Size(50, 50)
        Me.HundredsPlaceC.TabIndex = 125
        Me.HundredsPlaceC.Text = "HuC"
        '
        'ThousandsPlaceD
        '
        Me.ThousandsPlaceD.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.ThousandsPlaceD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThousandsPlaceD.Location = New System.Drawing.Point(35, 312)
        Me.ThousandsPlaceD.Name = "ThousandsPlaceD"
        Me.ThousandsPlaceD.Size = New System.Drawing.Size(50, 50)
        Me.ThousandsPlaceD.TabIndex = 132
        Me.ThousandsPlaceD.Text = "ThD"
        '
        'TensPlaceD
        '
        Me.TensPlaceD.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.TensPlaceD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TensPlaceD.Location = New System.Drawing.Point(147, 312)
        Me.TensPlaceD.Name = "TensPlaceD"
        Me.TensPlaceD.Size = New System.Drawing.Size(50, 50)
        Me.TensPlaceD.TabIndex = 131
        Me.TensPlaceD.Text = "TeD"
        '
        'OnesPlaceD
        '
        Me.OnesPlaceD.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.OnesPlaceD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OnesPlaceD.Location = New System.Drawing.Point(204, 312)
        Me.OnesPlaceD.Name = "OnesPlaceD"
        Me.OnesPlaceD.Size = New System.Drawing.Size(50, 50)
        Me.OnesPlaceD.TabIndex = 130
        Me.OnesPlaceD.Text = "OnD"
        '
        'HundredsPlaceD
        '
        Me.HundredsPlaceD.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.HundredsPlaceD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HundredsPlaceD.Location = New System.Drawing.Point(91, 312)
        Me.HundredsPlaceD.Name = "HundredsPlaceD"
        Me.HundredsPlaceD.Size = New System.Drawing.Size(50, 50)
        Me.HundredsPlaceD.TabIndex = 129
        Me.HundredsPlaceD.Text = "HuD"
        '
        'LblLine2
        '
        Me.LblLine2.BackColor = System.Drawing.SystemColors.ControlText
        Me.LblLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLine2.Location = New System.Drawing.Point(34, 392)
        Me.LblLine2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblLine2.Name = "LblLine2"
        Me.LblLine2.Size = New System.Drawing.Size(220, 2)
        Me.LblLine2.TabIndex = 133
        '
        'FormStage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 511)
        Me.Controls.Add(Me.LblLine2)
        Me.Controls.Add(Me.ThousandsPlaceD)
        Me.Controls.Add(Me.TensPlaceD)
        Me.Controls.Add(Me.OnesPlaceD)
        Me.Controls.Add(Me.HundredsPlaceD)
        Me.Controls.Add(Me.ThousandsPlaceC)
        Me.Controls.Add(Me.TensPlaceC)
        Me.Controls.Add(Me.OnesPlaceC)
        Me.Controls.Add(Me.HundredsPlaceC)
        Me.Controls.Add(Me.ThousandsPlaceB)
        Me.Controls.Add(Me.ThousandsPlaceA)
        Me.Controls.Add(Me.OnesPlaceAns)
        Me.Controls.Add(Me.TensPlaceAns)
        Me.Controls.Add(Me.HundredsPlaceAns)
        Me.Controls.Add(Me.ThousandsPlaceAns)
        Me.Controls.Add(Me.LblLine1)
        Me.Controls.Add(Me.TensPlaceB)
        Me.Controls.Add(Me.OnesPlaceB)
        Me.Controls.Add(Me.OnesPlaceA)
        Me.Controls.Add(Me.LblExSign)
        Me.Controls.Add(Me.HundredsPlaceB)
        Me.Controls.Add(Me.TensPlaceA)
        Me.Controls.Add(Me.HundredsPlaceA)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.TxtHistory)
        Me.Controls.Add(Me.BtnJudge)
        Me.Controls.Add(Me.BtnQuestion)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "FormStage"
        Me.Text = "FormStage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblProgress As Label
    Friend WithEvents TxtHistory As TextBox
    Friend WithEvents BtnJudge As Button
    Friend WithEvents BtnQuestion As Button
    Friend WithEvents HundredsPlaceA As LabelEx
    Friend WithEvents TensPlaceA As LabelEx
    Friend WithEvents HundredsPlaceB As LabelEx
    Friend WithEvents LblExSign As LabelEx
    Friend WithEvents OnesPlaceA As LabelEx
    Friend WithEvents OnesPlaceB As LabelEx
    Friend WithEvents TensPlaceB As LabelEx
    Friend WithEvents LblLine1 As Label
    Friend WithEvents OnesPlaceAns As LabelEx
    Friend WithEvents TensPlaceAns As LabelEx
    Friend WithEvents HundredsPlaceAns As LabelEx
    Friend WithEvents ThousandsPlaceAns As LabelEx
    Friend WithEvents ThousandsPlaceA As LabelEx
    Friend WithEvents ThousandsPlaceB As LabelEx
    Friend WithEvents ThousandsPlaceC As LabelEx
    Friend WithEvents TensPlaceC As LabelEx
    Friend WithEvents OnesPlaceC As LabelEx
    Friend WithEvents HundredsPlaceC As LabelEx
    Friend WithEvents ThousandsPlaceD As LabelEx
    Friend WithEvents TensPlaceD As LabelEx
    Friend WithEvents OnesPlaceD As LabelEx
    Friend WithEvents HundredsPlaceD As LabelEx
    Friend WithEvents LblLine2 As Label
End Class
