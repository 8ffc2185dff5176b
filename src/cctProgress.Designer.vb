'*************************************************************************************************
'
'   ファイル名  ： cctProgress.Designer.vb
'
'   機能概要  ： 進捗状況表示コントロール
'
'   更新履歴    ： 2011.02.01  新規作成
'
'*************************************************************************************************
<Global.System.Drawing.ToolboxBitmapAttribute("cctProgress.bmp"), _
 Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cctProgress
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblMinimum = New System.Windows.Forms.Label
        Me.lblMaximum = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 14)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(302, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'lblMinimum
        '
        Me.lblMinimum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMinimum.Location = New System.Drawing.Point(-2, 0)
        Me.lblMinimum.Name = "lblMinimum"
        Me.lblMinimum.Size = New System.Drawing.Size(21, 12)
        Me.lblMinimum.TabIndex = 1
        Me.lblMinimum.Text = "0 %"
        '
        'lblMaximum
        '
        Me.lblMaximum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaximum.AutoSize = True
        Me.lblMaximum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMaximum.Location = New System.Drawing.Point(284, 0)
        Me.lblMaximum.Name = "lblMaximum"
        Me.lblMaximum.Size = New System.Drawing.Size(33, 12)
        Me.lblMaximum.TabIndex = 2
        Me.lblMaximum.Text = "100 %"
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProgress.Location = New System.Drawing.Point(57, 0)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(83, 12)
        Me.lblProgress.TabIndex = 3
        Me.lblProgress.Text = "0 / 123,456"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblError.Location = New System.Drawing.Point(160, 0)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(63, 26)
        Me.lblError.TabIndex = 4
        Me.lblError.Text = "判定不能"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblError.Visible = False
        '
        'cctProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblMaximum)
        Me.Controls.Add(Me.lblMinimum)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "cctProgress"
        Me.Size = New System.Drawing.Size(317, 25)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMinimum As System.Windows.Forms.Label
    Friend WithEvents lblMaximum As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label

End Class
