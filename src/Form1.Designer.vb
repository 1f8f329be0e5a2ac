<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.hiveprog = New System.Windows.Forms.ProgressBar
        Me.monnum = New System.Windows.Forms.Label
        Me.hivenum = New System.Windows.Forms.Label
        Me.buyqueen = New System.Windows.Forms.Button
        Me.sellqueen = New System.Windows.Forms.Button
        Me.sellhive = New System.Windows.Forms.Button
        Me.queennum = New System.Windows.Forms.Label
        Me.workernum = New System.Windows.Forms.Label
        Me.sellworker = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'hiveprog
        '
        Me.hiveprog.Location = New System.Drawing.Point(12, 54)
        Me.hiveprog.Maximum = 1000
        Me.hiveprog.Name = "hiveprog"
        Me.hiveprog.Size = New System.Drawing.Size(396, 23)
        Me.hiveprog.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.hiveprog.TabIndex = 0
        '
        'monnum
        '
        Me.monnum.AutoSize = True
        Me.monnum.Location = New System.Drawing.Point(12, 38)
        Me.monnum.Name = "monnum"
        Me.monnum.Size = New System.Drawing.Size(68, 13)
        Me.monnum.TabIndex = 1
        Me.monnum.Text = "You have $0"
        '
        'hivenum
        '
        Me.hivenum.AutoSize = True
        Me.hivenum.Location = New System.Drawing.Point(86, 38)
        Me.hivenum.Name = "hivenum"
        Me.hivenum.Size = New System.Drawing.Size(96, 13)
        Me.hivenum.TabIndex = 2
        Me.hivenum.Text = "You have 0 hive(s)"
        '
        'buyqueen
        '
        Me.buyqueen.Location = New System.Drawing.Point(12, 12)
        Me.buyqueen.Name = "buyqueen"
        Me.buyqueen.Size = New System.Drawing.Size(93, 23)
        Me.buyqueen.TabIndex = 3
        Me.buyqueen.Text = "Buy Queen(s)"
        Me.buyqueen.UseVisualStyleBackColor = True
        '
        'sellqueen
        '
        Me.sellqueen.Location = New System.Drawing.Point(111, 12)
        Me.sellqueen.Name = "sellqueen"
        Me.sellqueen.Size = New System.Drawing.Size(86, 23)
        Me.sellqueen.TabIndex = 4
        Me.sellqueen.Text = "Sell Queen(s)"
        Me.sellqueen.UseVisualStyleBackColor = True
        '
        'sellhive
        '
        Me.sellhive.Location = New System.Drawing.Point(300, 12)
        Me.sellhive.Name = "sellhive"
        Me.sellhive.Size = New System.Drawing.Size(80, 23)
        Me.sellhive.TabIndex = 5
        Me.sellhive.Text = "Sell Hive(s)"
        Me.sellhive.UseVisualStyleBackColor = True
        '
        'queennum
        '
        Me.queennum.AutoSize = True
        Me.queennum.Location = New System.Drawing.Point(188, 38)
        Me.queennum.Name = "queennum"
        Me.queennum.Size = New System.Drawing.Size(106, 13)
        Me.queennum.TabIndex = 6
        Me.queennum.Text = "You have 1 queen(s)"
        '
        'workernum
        '
        Me.workernum.AutoSize = True
        Me.workernum.Location = New System.Drawing.Point(300, 38)
        Me.workernum.Name = "workernum"
        Me.workernum.Size = New System.Drawing.Size(108, 13)
        Me.workernum.TabIndex = 7
        Me.workernum.Text = "You have 0 worker(s)"
        '
        'sellworker
        '
        Me.sellworker.Location = New System.Drawing.Point(203, 12)
        Me.sellworker.Name = "sellworker"
        Me.sellworker.Size = New System.Drawing.Size(91, 23)
        Me.sellworker.TabIndex = 8
        Me.sellworker.Text = "Sell Worker(s)"
        Me.sellworker.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 89)
        Me.Controls.Add(Me.sellworker)
        Me.Controls.Add(Me.workernum)
        Me.Controls.Add(Me.queennum)
        Me.Controls.Add(Me.sellhive)
        Me.Controls.Add(Me.sellqueen)
        Me.Controls.Add(Me.buyqueen)
        Me.Controls.Add(Me.hivenum)
        Me.Controls.Add(Me.monnum)
        Me.Controls.Add(Me.hiveprog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form1"
        Me.Text = "The Bee-Keeper"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hiveprog As System.Windows.Forms.ProgressBar
    Friend WithEvents monnum As System.Windows.Forms.Label
    Friend WithEvents hivenum As System.Windows.Forms.Label
    Friend WithEvents buyqueen As System.Windows.Forms.Button
    Friend WithEvents sellqueen As System.Windows.Forms.Button
    Friend WithEvents sellhive As System.Windows.Forms.Button
    Friend WithEvents queennum As System.Windows.Forms.Label
    Friend WithEvents workernum As System.Windows.Forms.Label
    Friend WithEvents sellworker As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
