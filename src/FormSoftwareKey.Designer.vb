<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSoftwareKey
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
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn0 = New System.Windows.Forms.Button()
        Me.BtnTimes = New System.Windows.Forms.Button()
        Me.BtnBackSlash = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn7
        '
        Me.Btn7.Location = New System.Drawing.Point(6, 6)
        Me.Btn7.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(40, 40)
        Me.Btn7.TabIndex = 0
        Me.Btn7.Text = "7"
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'Btn8
        '
        Me.Btn8.Location = New System.Drawing.Point(52, 6)
        Me.Btn8.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(40, 40)
        Me.Btn8.TabIndex = 1
        Me.Btn8.Text = "8"
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'Btn9
        '
        Me.Btn9.Location = New System.Drawing.Point(98, 6)
        Me.Btn9.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(40, 40)
        Me.Btn9.TabIndex = 2
        Me.Btn9.Text = "9"
        Me.Btn9.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.Location = New System.Drawing.Point(6, 52)
        Me.Btn4.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(40, 40)
        Me.Btn4.TabIndex = 3
        Me.Btn4.Text = "4"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Btn5
        '
        Me.Btn5.Location = New System.Drawing.Point(52, 52)
        Me.Btn5.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(40, 40)
        Me.Btn5.TabIndex = 4
        Me.Btn5.Text = "5"
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'Btn6
        '
        Me.Btn6.Location = New System.Drawing.Point(98, 52)
        Me.Btn6.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(40, 40)
        Me.Btn6.TabIndex = 5
        Me.Btn6.Text = "6"
        Me.Btn6.UseVisualStyleBackColor = True
        '
        'Btn1
        '
        Me.Btn1.Location = New System.Drawing.Point(6, 98)
        Me.Btn1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(40, 40)
        Me.Btn1.TabIndex = 6
        Me.Btn1.Text = "1"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.Location = New System.Drawing.Point(52, 98)
        Me.Btn2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(40, 40)
        Me.Btn2.TabIndex = 7
        Me.Btn2.Text = "2"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.Location = New System.Drawing.Point(98, 98)
        Me.Btn3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(40, 40)
        Me.Btn3.TabIndex = 8
        Me.Btn3.Text = "3"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn0
        '
        Me.Btn0.Location = New System.Drawing.Point(6, 144)
        Me.Btn0.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.Size = New System.Drawing.Size(40, 40)
        Me.Btn0.TabIndex = 9
        Me.Btn0.Text = "0"
        Me.Btn0.UseVisualStyleBackColor = True
        '
        'BtnTimes
        '
        Me.BtnTimes.Location = New System.Drawing.Point(52, 144)
        Me.BtnTimes.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnTimes.Name = "BtnTimes"
        Me.BtnTimes.Size = New System.Drawing.Size(40, 40)
        Me.BtnTimes.TabIndex = 10
        Me.BtnTimes.Text = "×"
        Me.BtnTimes.UseVisualStyleBackColor = True
        '
        'BtnBackSlash
        '
        Me.BtnBackSlash.Location = New System.Drawing.Point(98, 144)
        Me.BtnBackSlash.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.BtnBackSlash.Name = "BtnBackSlash"
        Me.BtnBackSlash.Size = New System.Drawing.Size(40, 40)
        Me.BtnBackSlash.TabIndex = 11
        Me.BtnBackSlash.Text = "\"
        Me.BtnBackSlash.UseVisualStyleBackColor = True
        '
        'FormSoftwareKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(144, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn0)
        Me.Controls.Add(Me.BtnTimes)
        Me.Controls.Add(Me.BtnBackSlash)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "FormSoftwareKey"
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn7 As Button
    Friend WithEvents Btn8 As Button
    Friend WithEvents Btn9 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Btn5 As Button
    Friend WithEvents Btn6 As Button
    Friend WithEvents Btn1 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn0 As Button
    Friend WithEvents BtnTimes As Button
    Friend WithEvents BtnBackSlash As Button
End Class
