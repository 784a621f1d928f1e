<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.定型文を開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMLを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMLで保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVで保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.一覧ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.正解率ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Que = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUN1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUN2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ritu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.検索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.外部実行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.読込ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnMode = New System.Windows.Forms.Button()
        Me.btnKiroku = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.dtp4 = New WindowsApplication1.comCls1.ToolStripStopWatch()
        Me.ToolStripStatusDateTime1 = New WindowsApplication1.comCls1.ToolStripStatusDateTime()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.表示ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSVを開くToolStripMenuItem, Me.定型文を開くToolStripMenuItem, Me.XMLを開くToolStripMenuItem, Me.XMLで保存ToolStripMenuItem, Me.CSVで保存ToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Text = "ファイル(&F)"
        '
        'CSVを開くToolStripMenuItem
        '
        Me.CSVを開くToolStripMenuItem.Name = "CSVを開くToolStripMenuItem"
        Me.CSVを開くToolStripMenuItem.Text = "CSVを開く"
        '
        '定型文を開くToolStripMenuItem
        '
        Me.定型文を開くToolStripMenuItem.Name = "定型文を開くToolStripMenuItem"
        Me.定型文を開くToolStripMenuItem.Text = "定型文を開く"
        '
        'XMLを開くToolStripMenuItem
        '
        Me.XMLを開くToolStripMenuItem.Name = "XMLを開くToolStripMenuItem"
        Me.XMLを開くToolStripMenuItem.Text = "XMLを開く"
        '
        'XMLで保存ToolStripMenuItem
        '
        Me.XMLで保存ToolStripMenuItem.Name = "XMLで保存ToolStripMenuItem"
        Me.XMLで保存ToolStripMenuItem.Text = "XMLで保存"
        '
        'CSVで保存ToolStripMenuItem
        '
        Me.CSVで保存ToolStripMenuItem.Name = "CSVで保存ToolStripMenuItem"
        Me.CSVで保存ToolStripMenuItem.Text = "CSVで保存"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        '表示ToolStripMenuItem
        '
        Me.表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.一覧ToolStripMenuItem, Me.正解率ToolStripMenuItem, Me.オプションToolStripMenuItem})
        Me.表示ToolStripMenuItem.Name = "表示ToolStripMenuItem"
        Me.表示ToolStripMenuItem.Text = "表示(&V)"
        '
        '一覧ToolStripMenuItem
        '
        Me.一覧ToolStripMenuItem.Name = "一覧ToolStripMenuItem"
        Me.一覧ToolStripMenuItem.Text = "一覧"
        '
        '正解率ToolStripMenuItem
        '
        Me.正解率ToolStripMenuItem.Name = "正解率ToolStripMenuItem"
        Me.正解率ToolStripMenuItem.Text = "正解率"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Text = "オプション"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.Que, Me.Sei, Me.Ans, Me.BUN1, Me.BUN2, Me.Ritu})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 27)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(330, 476)
        Me.DataGridView1.TabIndex = 1
        '
        'No
        '
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Width = 40
        '
        'Que
        '
        Me.Que.HeaderText = "問題"
        Me.Que.Name = "Que"
        Me.Que.ReadOnly = True
        Me.Que.Width = 200
        '
        'Sei
        '
        Me.Sei.HeaderText = "正誤"
        Me.Sei.Name = "Sei"
        Me.Sei.ReadOnly = True
        Me.Sei.Width = 40
        '
        'Ans
        '
        Me.Ans.HeaderText = "解答"
        Me.Ans.Name = "Ans"
        Me.Ans.ReadOnly = True
        Me.Ans.Width = 40
        '
        'BUN1
        '
        Me.BUN1.HeaderText = "分類1"
        Me.BUN1.Name = "BUN1"
        Me.BUN1.ReadOnly = True
        Me.BUN1.Width = 80
        '
        'BUN2
        '
        Me.BUN2.HeaderText = "分類2"
        Me.BUN2.Name = "BUN2"
        Me.BUN2.ReadOnly = True
        Me.BUN2.Width = 80
        '
        'Ritu
        '
        Me.Ritu.HeaderText = "正答率"
        Me.Ritu.Name = "Ritu"
        Me.Ritu.ReadOnly = True
        Me.Ritu.Width = 50
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(348, 27)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(424, 441)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.検索ToolStripMenuItem, Me.外部実行ToolStripMenuItem, Me.読込ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(125, 70)
        '
        '検索ToolStripMenuItem
        '
        Me.検索ToolStripMenuItem.Name = "検索ToolStripMenuItem"
        Me.検索ToolStripMenuItem.Text = "検索"
        '
        '外部実行ToolStripMenuItem
        '
        Me.外部実行ToolStripMenuItem.Name = "外部実行ToolStripMenuItem"
        Me.外部実行ToolStripMenuItem.Text = "外部実行"
        '
        '読込ToolStripMenuItem
        '
        Me.読込ToolStripMenuItem.Name = "読込ToolStripMenuItem"
        Me.読込ToolStripMenuItem.Text = "読込"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(348, 474)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 29)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(404, 474)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 29)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(460, 474)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 29)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(516, 474)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 29)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(572, 474)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 29)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnMode
        '
        Me.btnMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMode.Location = New System.Drawing.Point(634, 474)
        Me.btnMode.Name = "btnMode"
        Me.btnMode.Size = New System.Drawing.Size(70, 29)
        Me.btnMode.TabIndex = 8
        Me.btnMode.Text = "問題/解説"
        Me.btnMode.UseVisualStyleBackColor = True
        '
        'btnKiroku
        '
        Me.btnKiroku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKiroku.Location = New System.Drawing.Point(710, 474)
        Me.btnKiroku.Name = "btnKiroku"
        Me.btnKiroku.Size = New System.Drawing.Size(62, 29)
        Me.btnKiroku.TabIndex = 9
        Me.btnKiroku.Text = "記録"
        Me.btnKiroku.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dtp4, Me.ToolStripStatusDateTime1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 509)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 10
        '
        'dtp4
        '
        Me.dtp4.Name = "dtp4"
        Me.dtp4.SetSetumei = "全:"
        Me.dtp4.Size = New System.Drawing.Size(100, 17)
        '
        'ToolStripStatusDateTime1
        '
        Me.ToolStripStatusDateTime1.Name = "ToolStripStatusDateTime1"
        Me.ToolStripStatusDateTime1.Size = New System.Drawing.Size(669, 17)
        Me.ToolStripStatusDateTime1.Spring = True
        Me.ToolStripStatusDateTime1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 531)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnKiroku)
        Me.Controls.Add(Me.btnMode)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "問題集"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 定型文を開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLで保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVで保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 一覧ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 正解率ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Que As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUN1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ritu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 検索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 外部実行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 読込ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnMode As System.Windows.Forms.Button
    Friend WithEvents btnKiroku As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dtp4 As WindowsApplication1.comCls1.ToolStripStopWatch
    Friend WithEvents ToolStripStatusDateTime1 As WindowsApplication1.comCls1.ToolStripStatusDateTime
End Class
