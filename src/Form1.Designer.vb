<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.表示VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開始SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.停止TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.選択RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.あおBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.あかRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.きいろYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.みどりGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作者にメールEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作者のホームページHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Readmetxtを開くRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.表示VToolStripMenuItem, Me.選択RToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(509, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '表示VToolStripMenuItem
        '
        Me.表示VToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開始SToolStripMenuItem, Me.停止TToolStripMenuItem, Me.終了XToolStripMenuItem})
        Me.表示VToolStripMenuItem.Name = "表示VToolStripMenuItem"
        Me.表示VToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.表示VToolStripMenuItem.Text = "操作(&S)"
        '
        '開始SToolStripMenuItem
        '
        Me.開始SToolStripMenuItem.Image = CType(resources.GetObject("開始SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.開始SToolStripMenuItem.Name = "開始SToolStripMenuItem"
        Me.開始SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.開始SToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.開始SToolStripMenuItem.Text = "開始(&S)"
        '
        '停止TToolStripMenuItem
        '
        Me.停止TToolStripMenuItem.Enabled = False
        Me.停止TToolStripMenuItem.Name = "停止TToolStripMenuItem"
        Me.停止TToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.停止TToolStripMenuItem.Text = "停止(&T)"
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Image = CType(resources.GetObject("終了XToolStripMenuItem.Image"), System.Drawing.Image)
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        '選択RToolStripMenuItem
        '
        Me.選択RToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.あおBToolStripMenuItem, Me.あかRToolStripMenuItem, Me.きいろYToolStripMenuItem, Me.みどりGToolStripMenuItem})
        Me.選択RToolStripMenuItem.Name = "選択RToolStripMenuItem"
        Me.選択RToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.選択RToolStripMenuItem.Text = "選択(&R)"
        '
        'あおBToolStripMenuItem
        '
        Me.あおBToolStripMenuItem.Enabled = False
        Me.あおBToolStripMenuItem.Name = "あおBToolStripMenuItem"
        Me.あおBToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.あおBToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.あおBToolStripMenuItem.Text = "あお(&B)"
        '
        'あかRToolStripMenuItem
        '
        Me.あかRToolStripMenuItem.Enabled = False
        Me.あかRToolStripMenuItem.Name = "あかRToolStripMenuItem"
        Me.あかRToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.あかRToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.あかRToolStripMenuItem.Text = "あか(&R)"
        '
        'きいろYToolStripMenuItem
        '
        Me.きいろYToolStripMenuItem.Enabled = False
        Me.きいろYToolStripMenuItem.Name = "きいろYToolStripMenuItem"
        Me.きいろYToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.きいろYToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.きいろYToolStripMenuItem.Text = "きいろ(&Y)"
        '
        'みどりGToolStripMenuItem
        '
        Me.みどりGToolStripMenuItem.Enabled = False
        Me.みどりGToolStripMenuItem.Name = "みどりGToolStripMenuItem"
        Me.みどりGToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.みどりGToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.みどりGToolStripMenuItem.Text = "みどり(&G)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.作者にメールEToolStripMenuItem, Me.作者のホームページHToolStripMenuItem, Me.Readmetxtを開くRToolStripMenuItem, Me.ToolStripSeparator17, Me.バージョン情報AToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '作者にメールEToolStripMenuItem
        '
        Me.作者にメールEToolStripMenuItem.Image = CType(resources.GetObject("作者にメールEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.作者にメールEToolStripMenuItem.Name = "作者にメールEToolStripMenuItem"
        Me.作者にメールEToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.作者にメールEToolStripMenuItem.Text = "作者にメール(&E)"
        '
        '作者のホームページHToolStripMenuItem
        '
        Me.作者のホームページHToolStripMenuItem.Image = CType(resources.GetObject("作者のホームページHToolStripMenuItem.Image"), System.Drawing.Image)
        Me.作者のホームページHToolStripMenuItem.Name = "作者のホームページHToolStripMenuItem"
        Me.作者のホームページHToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.作者のホームページHToolStripMenuItem.Text = "作者のホームページ(&P)"
        '
        'Readmetxtを開くRToolStripMenuItem
        '
        Me.Readmetxtを開くRToolStripMenuItem.Name = "Readmetxtを開くRToolStripMenuItem"
        Me.Readmetxtを開くRToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.Readmetxtを開くRToolStripMenuItem.Text = "Readme.txtを開く(&R)"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(176, 6)
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Image = CType(resources.GetObject("バージョン情報AToolStripMenuItem.Image"), System.Drawing.Image)
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("ＨＧｺﾞｼｯｸE-PRO", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(125, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 97)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "あか"
        Me.ToolTip1.SetToolTip(Me.Label3, "文字")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 224)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(509, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(411, 107)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(93, 30)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "終了(&X)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(411, 71)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 30)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "停止(&T)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(411, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 30)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "開始(&S)"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(56, 155)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(93, 30)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "あお"
        Me.ToolTip1.SetToolTip(Me.Button4, "あお")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(155, 155)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(93, 30)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = "あか"
        Me.ToolTip1.SetToolTip(Me.Button5, "あか")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(254, 155)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(93, 30)
        Me.Button6.TabIndex = 25
        Me.Button6.Text = "きいろ"
        Me.ToolTip1.SetToolTip(Me.Button6, "きいろ")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(353, 155)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(93, 30)
        Me.Button7.TabIndex = 26
        Me.Button7.Text = "みどり"
        Me.ToolTip1.SetToolTip(Me.Button7, "みどり")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("ＨＧｺﾞｼｯｸE-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(340, 197)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 19)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("ＨＧｺﾞｼｯｸE-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(224, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 19)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "30"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Font = New System.Drawing.Font("ＨＧｺﾞｼｯｸE-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(258, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 19)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "正解数："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("ＨＧｺﾞｼｯｸE-PRO", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(128, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 19)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "残り時間："
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 246)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CerebralPowerTraining - 正しい色を選ぶ"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 表示VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開始SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 停止TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 作者にメールEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 作者のホームページHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Readmetxtを開くRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents あおBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents あかRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents きいろYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents みどりGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
