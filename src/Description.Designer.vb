<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Description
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Description))
        Me.DescLabel = New System.Windows.Forms.Label()
        Me.DescSave = New System.Windows.Forms.Button()
        Me.DescClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnkItem1 = New System.Windows.Forms.LinkLabel()
        Me.lnkItem2 = New System.Windows.Forms.LinkLabel()
        Me.lnkItem3 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'DescLabel
        '
        Me.DescLabel.AutoSize = True
        Me.DescLabel.Location = New System.Drawing.Point(20, 20)
        Me.DescLabel.Name = "DescLabel"
        Me.DescLabel.Size = New System.Drawing.Size(38, 12)
        Me.DescLabel.TabIndex = 0
        Me.DescLabel.Text = "Label1"
        '
        'DescSave
        '
        Me.DescSave.Location = New System.Drawing.Point(76, 230)
        Me.DescSave.Name = "DescSave"
        Me.DescSave.Size = New System.Drawing.Size(60, 30)
        Me.DescSave.TabIndex = 1
        Me.DescSave.Text = "保存"
        Me.ToolTip1.SetToolTip(Me.DescSave, "部品詳細情報をテキストファイルに保存します")
        Me.DescSave.UseVisualStyleBackColor = True
        '
        'DescClose
        '
        Me.DescClose.Location = New System.Drawing.Point(156, 230)
        Me.DescClose.Name = "DescClose"
        Me.DescClose.Size = New System.Drawing.Size(60, 30)
        Me.DescClose.TabIndex = 2
        Me.DescClose.Text = "閉じる"
        Me.ToolTip1.SetToolTip(Me.DescClose, "この画面を閉じます")
        Me.DescClose.UseVisualStyleBackColor = True
        '
        'lnkItem1
        '
        Me.lnkItem1.AutoSize = True
        Me.lnkItem1.Location = New System.Drawing.Point(70, 20)
        Me.lnkItem1.Name = "lnkItem1"
        Me.lnkItem1.Size = New System.Drawing.Size(144, 12)
        Me.lnkItem1.TabIndex = 3
        Me.lnkItem1.TabStop = True
        Me.lnkItem1.Text = "Online Product Page"
        '
        'lnkItem2
        '
        Me.lnkItem2.AutoSize = True
        Me.lnkItem2.Location = New System.Drawing.Point(70, 40)
        Me.lnkItem2.Name = "lnkItem2"
        Me.lnkItem2.Size = New System.Drawing.Size(144, 12)
        Me.lnkItem2.TabIndex = 4
        Me.lnkItem2.TabStop = True
        Me.lnkItem2.Text = "Online Product Page"
        '
        'lnkItem3
        '
        Me.lnkItem3.AutoSize = True
        Me.lnkItem3.Location = New System.Drawing.Point(70, 60)
        Me.lnkItem3.Name = "lnkItem3"
        Me.lnkItem3.Size = New System.Drawing.Size(144, 12)
        Me.lnkItem3.TabIndex = 5
        Me.lnkItem3.TabStop = True
        Me.lnkItem3.Text = "Online Product Page"
        '
        'Description
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.lnkItem3)
        Me.Controls.Add(Me.lnkItem2)
        Me.Controls.Add(Me.lnkItem1)
        Me.Controls.Add(Me.DescClose)
        Me.Controls.Add(Me.DescSave)
        Me.Controls.Add(Me.DescLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Description"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SAMPLE PARTS Filter Simulator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DescLabel As System.Windows.Forms.Label
    Friend WithEvents DescSave As System.Windows.Forms.Button
    Friend WithEvents DescClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lnkItem1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkItem2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkItem3 As System.Windows.Forms.LinkLabel
End Class
