<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DorraRio
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Item1Label = New System.Windows.Forms.Label()
        Me.Item2Label = New System.Windows.Forms.Label()
        Me.Item3Label = New System.Windows.Forms.Label()
        Me.Item1Name = New System.Windows.Forms.ComboBox()
        Me.Item2Name = New System.Windows.Forms.ComboBox()
        Me.Item3Name = New System.Windows.Forms.ComboBox()
        Me.LButton = New System.Windows.Forms.CheckBox()
        Me.DescButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Item1Label
        '
        Me.Item1Label.AutoSize = True
        Me.Item1Label.Location = New System.Drawing.Point(20, 23)
        Me.Item1Label.Name = "Item1Label"
        Me.Item1Label.Size = New System.Drawing.Size(35, 12)
        Me.Item1Label.TabIndex = 0
        Me.Item1Label.Text = "部品1"
        '
        'Item1Name
        '
        Me.Item1Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Item1Name.Location = New System.Drawing.Point(70, 20)
        Me.Item1Name.Name = "Item1Name"
        Me.Item1Name.Size = New System.Drawing.Size(200, 20)
        Me.Item1Name.TabIndex = 1
        '
        'Item2Label
        '
        Me.Item2Label.AutoSize = True
        Me.Item2Label.Location = New System.Drawing.Point(20, 53)
        Me.Item2Label.Name = "Item2Label"
        Me.Item2Label.Size = New System.Drawing.Size(35, 12)
        Me.Item2Label.TabIndex = 2
        Me.Item2Label.Text = "部品2"
        '
        'Item2Name
        '
        Me.Item2Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Item2Name.Location = New System.Drawing.Point(70, 50)
        Me.Item2Name.Name = "Item2Name"
        Me.Item2Name.Size = New System.Drawing.Size(200, 20)
        Me.Item2Name.TabIndex = 3
        '
        'Item3Label
        '
        Me.Item3Label.AutoSize = True
        Me.Item3Label.Location = New System.Drawing.Point(20, 83)
        Me.Item3Label.Name = "Item3Label"
        Me.Item3Label.Size = New System.Drawing.Size(35, 12)
        Me.Item3Label.TabIndex = 4
        Me.Item3Label.Text = "部品3"
        '
        'Item3Name
        '
        Me.Item3Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Item3Name.Location = New System.Drawing.Point(70, 80)
        Me.Item3Name.Name = "Item3Name"
        Me.Item3Name.Size = New System.Drawing.Size(200, 20)
        Me.Item3Name.TabIndex = 5
        '
        'LButton
        '
        Me.LButton.AutoSize = True
        Me.LButton.Location = New System.Drawing.Point(70, 110)
        Me.LButton.Name = "LButton"
        Me.LButton.Size = New System.Drawing.Size(120, 16)
        Me.LButton.TabIndex = 6
        Me.LButton.Text = "L型 (部品1なし)"
        Me.LButton.UseVisualStyleBackColor = True
        '
        'DescButton
        '
        Me.DescButton.Location = New System.Drawing.Point(190, 140)
        Me.DescButton.Name = "DescButton"
        Me.DescButton.Size = New System.Drawing.Size(80, 30)
        Me.DescButton.TabIndex = 7
        Me.DescButton.Text = "部品詳細"
        Me.DescButton.UseVisualStyleBackColor = True
        '
        'DorraRio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 190)
        Me.Controls.Add(Me.DescButton)
        Me.Controls.Add(Me.LButton)
        Me.Controls.Add(Me.Item3Name)
        Me.Controls.Add(Me.Item2Name)
        Me.Controls.Add(Me.Item1Name)
        Me.Controls.Add(Me.Item3Label)
        Me.Controls.Add(Me.Item2Label)
        Me.Controls.Add(Me.Item1Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DorraRio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SAMPLE PARTS Filter Simulator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Item1Label As System.Windows.Forms.Label
    Friend WithEvents Item2Label As System.Windows.Forms.Label
    Friend WithEvents Item3Label As System.Windows.Forms.Label
    Friend WithEvents Item1Name As System.Windows.Forms.ComboBox
    Friend WithEvents Item2Name As System.Windows.Forms.ComboBox
    Friend WithEvents Item3Name As System.Windows.Forms.ComboBox
    Friend WithEvents LButton As System.Windows.Forms.CheckBox
    Friend WithEvents DescButton As System.Windows.Forms.Button
End Class
