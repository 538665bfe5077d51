<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inputform
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents input As System.Windows.Forms.TextBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.input = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "アラームを鳴らす回数を入力してください"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(89, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "(1～10回)"
        '
        'input
        '
        Me.input.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.input.Location = New System.Drawing.Point(90, 54)
        Me.input.MaxLength = 2
        Me.input.Name = "input"
        Me.input.Size = New System.Drawing.Size(53, 23)
        Me.input.TabIndex = 2
        Me.input.Text = ""
        Me.input.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'inputform
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.GreenYellow
        Me.ClientSize = New System.Drawing.Size(233, 89)
        Me.Controls.Add(Me.input)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximumSize = New System.Drawing.Size(241, 115)
        Me.MinimumSize = New System.Drawing.Size(241, 115)
        Me.Name = "inputform"
        Me.Text = "inputbox"
        Me.ResumeLayout(False)

    End Sub

End Class
