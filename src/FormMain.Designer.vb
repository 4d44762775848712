<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnStage1 = New System.Windows.Forms.Button()
        Me.BtnStage2 = New System.Windows.Forms.Button()
        Me.BtnStage3 = New System.Windows.Forms.Button()
        Me.BtnStage4 = New System.Windows.Forms.Button()
        Me.BtnStage5 = New System.Windows.Forms.Button()
        Me.BtnStage6 = New System.Windows.Forms.Button()
        Me.BtnStage7 = New System.Windows.Forms.Button()
        Me.BtnStage8 = New System.Windows.Forms.Button()
        Me.BtnStage9 = New System.Windows.Forms.Button()
        Me.BtnStage10 = New System.Windows.Forms.Button()
        Me.BtnStage11 = New System.Windows.Forms.Button()
        Me.BtnStage12 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnStage1
        '
        Me.BtnStage1.Location = New System.Drawing.Point(12, 12)
        Me.BtnStage1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage1.Name = "BtnStage1"
        Me.BtnStage1.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage1.TabIndex = 0
        Me.BtnStage1.Text = "1"
        Me.BtnStage1.UseVisualStyleBackColor = True
        '
        'BtnStage2
        '
        Me.BtnStage2.Location = New System.Drawing.Point(98, 12)
        Me.BtnStage2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage2.Name = "BtnStage2"
        Me.BtnStage2.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage2.TabIndex = 1
        Me.BtnStage2.Text = "2"
        Me.BtnStage2.UseVisualStyleBackColor = True
        '
        'BtnStage3
        '
        Me.BtnStage3.Location = New System.Drawing.Point(184, 12)
        Me.BtnStage3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage3.Name = "BtnStage3"
        Me.BtnStage3.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage3.TabIndex = 2
        Me.BtnStage3.Text = "3"
        Me.BtnStage3.UseVisualStyleBackColor = True
        '
        'BtnStage4
        '
        Me.BtnStage4.Location = New System.Drawing.Point(270, 12)
        Me.BtnStage4.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage4.Name = "BtnStage4"
        Me.BtnStage4.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage4.TabIndex = 3
        Me.BtnStage4.Text = "4"
        Me.BtnStage4.UseVisualStyleBackColor = True
        '
        'BtnStage5
        '
        Me.BtnStage5.Location = New System.Drawing.Point(12, 58)
        Me.BtnStage5.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage5.Name = "BtnStage5"
        Me.BtnStage5.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage5.TabIndex = 4
        Me.BtnStage5.Text = "5"
        Me.BtnStage5.UseVisualStyleBackColor = True
        '
        'BtnStage6
        '
        Me.BtnStage6.Location = New System.Drawing.Point(98, 58)
        Me.BtnStage6.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage6.Name = "BtnStage6"
        Me.BtnStage6.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage6.TabIndex = 5
        Me.BtnStage6.Text = "6"
        Me.BtnStage6.UseVisualStyleBackColor = True
        '
        'BtnStage7
        '
        Me.BtnStage7.Location = New System.Drawing.Point(184, 58)
        Me.BtnStage7.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage7.Name = "BtnStage7"
        Me.BtnStage7.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage7.TabIndex = 6
        Me.BtnStage7.Text = "7"
        Me.BtnStage7.UseVisualStyleBackColor = True
        '
        'BtnStage8
        '
        Me.BtnStage8.Location = New System.Drawing.Point(270, 58)
        Me.BtnStage8.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage8.Name = "BtnStage8"
        Me.BtnStage8.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage8.TabIndex = 7
        Me.BtnStage8.Text = "8"
        Me.BtnStage8.UseVisualStyleBackColor = True
        '
        'BtnStage9
        '
        Me.BtnStage9.Location = New System.Drawing.Point(12, 104)
        Me.BtnStage9.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage9.Name = "BtnStage9"
        Me.BtnStage9.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage9.TabIndex = 8
        Me.BtnStage9.Text = "9"
        Me.BtnStage9.UseVisualStyleBackColor = True
        '
        'BtnStage10
        '
        Me.BtnStage10.Location = New System.Drawing.Point(98, 104)
        Me.BtnStage10.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage10.Name = "BtnStage10"
        Me.BtnStage10.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage10.TabIndex = 9
        Me.BtnStage10.Text = "10"
        Me.BtnStage10.UseVisualStyleBackColor = True
        '
        'BtnStage11
        '
        Me.BtnStage11.Location = New System.Drawing.Point(184, 104)
        Me.BtnStage11.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage11.Name = "BtnStage11"
        Me.BtnStage11.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage11.TabIndex = 10
        Me.BtnStage11.Text = "11"
        Me.BtnStage11.UseVisualStyleBackColor = True
        '
        'BtnStage12
        '
        Me.BtnStage12.Location = New System.Drawing.Point(270, 104)
        Me.BtnStage12.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnStage12.Name = "BtnStage12"
        Me.BtnStage12.Size = New System.Drawing.Size(80, 40)
        Me.BtnStage12.TabIndex = 11
        Me.BtnStage12.Text = "12"
        Me.BtnStage12.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 150)
        Me.MaximizeBox = False
        Me.Controls.Add(Me.BtnStage1)
        Me.Controls.Add(Me.BtnStage2)
        Me.Controls.Add(Me.BtnStage3)
        Me.Controls.Add(Me.BtnStage4)
        Me.Controls.Add(Me.BtnStage5)
        Me.Controls.Add(Me.BtnStage6)
        Me.Controls.Add(Me.BtnStage7)
        Me.Controls.Add(Me.BtnStage8)
        Me.Controls.Add(Me.BtnStage9)
        Me.Controls.Add(Me.BtnStage10)
        Me.Controls.Add(Me.BtnStage11)
        Me.Controls.Add(Me.BtnStage12)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "FormMain"
        Me.Text = "かけ算の筆算"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnStage1 As Button
    Friend WithEvents BtnStage2 As Button
    Friend WithEvents BtnStage3 As Button
    Friend WithEvents BtnStage4 As Button
    Friend WithEvents BtnStage5 As Button
    Friend WithEvents BtnStage6 As Button
    Friend WithEvents BtnStage7 As Button
    Friend WithEvents BtnStage8 As Button
    Friend WithEvents BtnStage9 As Button
    Friend WithEvents BtnStage10 As Button
    Friend WithEvents BtnStage11 As Button
    Friend WithEvents BtnStage12 As Button
End Class
