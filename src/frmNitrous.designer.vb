<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNitrous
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
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHPTotal = New System.Windows.Forms.TextBox()
        Me.txtFuelTotal = New System.Windows.Forms.TextBox()
        Me.txtFuel6 = New System.Windows.Forms.TextBox()
        Me.txtFuel5 = New System.Windows.Forms.TextBox()
        Me.txtFuel4 = New System.Windows.Forms.TextBox()
        Me.txtHP6 = New System.Windows.Forms.TextBox()
        Me.txtHP5 = New System.Windows.Forms.TextBox()
        Me.txtHP4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtJet6 = New System.Windows.Forms.TextBox()
        Me.txtJet5 = New System.Windows.Forms.TextBox()
        Me.txtJet4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFuel3 = New System.Windows.Forms.TextBox()
        Me.txtFuel2 = New System.Windows.Forms.TextBox()
        Me.txtFuel1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHP3 = New System.Windows.Forms.TextBox()
        Me.txtHP2 = New System.Windows.Forms.TextBox()
        Me.txtHP1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtJet3 = New System.Windows.Forms.TextBox()
        Me.txtJet2 = New System.Windows.Forms.TextBox()
        Me.txtJet1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBSFC = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(389, 64)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(389, 35)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCalculate.TabIndex = 5
        Me.cmdCalculate.Text = "Calculate"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtHPTotal)
        Me.GroupBox1.Controls.Add(Me.txtFuelTotal)
        Me.GroupBox1.Controls.Add(Me.txtFuel6)
        Me.GroupBox1.Controls.Add(Me.txtFuel5)
        Me.GroupBox1.Controls.Add(Me.txtFuel4)
        Me.GroupBox1.Controls.Add(Me.txtHP6)
        Me.GroupBox1.Controls.Add(Me.txtHP5)
        Me.GroupBox1.Controls.Add(Me.txtHP4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtJet6)
        Me.GroupBox1.Controls.Add(Me.txtJet5)
        Me.GroupBox1.Controls.Add(Me.txtJet4)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtFuel3)
        Me.GroupBox1.Controls.Add(Me.txtFuel2)
        Me.GroupBox1.Controls.Add(Me.txtFuel1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtHP3)
        Me.GroupBox1.Controls.Add(Me.txtHP2)
        Me.GroupBox1.Controls.Add(Me.txtHP1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtJet3)
        Me.GroupBox1.Controls.Add(Me.txtJet2)
        Me.GroupBox1.Controls.Add(Me.txtJet1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 250)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 219)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Totals"
        '
        'txtHPTotal
        '
        Me.txtHPTotal.Location = New System.Drawing.Point(175, 212)
        Me.txtHPTotal.Name = "txtHPTotal"
        Me.txtHPTotal.Size = New System.Drawing.Size(61, 20)
        Me.txtHPTotal.TabIndex = 37
        '
        'txtFuelTotal
        '
        Me.txtFuelTotal.Location = New System.Drawing.Point(269, 212)
        Me.txtFuelTotal.Name = "txtFuelTotal"
        Me.txtFuelTotal.Size = New System.Drawing.Size(61, 20)
        Me.txtFuelTotal.TabIndex = 36
        '
        'txtFuel6
        '
        Me.txtFuel6.Enabled = False
        Me.txtFuel6.Location = New System.Drawing.Point(269, 172)
        Me.txtFuel6.Name = "txtFuel6"
        Me.txtFuel6.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel6.TabIndex = 35
        '
        'txtFuel5
        '
        Me.txtFuel5.Enabled = False
        Me.txtFuel5.Location = New System.Drawing.Point(269, 147)
        Me.txtFuel5.Name = "txtFuel5"
        Me.txtFuel5.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel5.TabIndex = 34
        '
        'txtFuel4
        '
        Me.txtFuel4.Enabled = False
        Me.txtFuel4.Location = New System.Drawing.Point(269, 122)
        Me.txtFuel4.Name = "txtFuel4"
        Me.txtFuel4.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel4.TabIndex = 33
        '
        'txtHP6
        '
        Me.txtHP6.Enabled = False
        Me.txtHP6.Location = New System.Drawing.Point(175, 172)
        Me.txtHP6.Name = "txtHP6"
        Me.txtHP6.Size = New System.Drawing.Size(61, 20)
        Me.txtHP6.TabIndex = 32
        '
        'txtHP5
        '
        Me.txtHP5.Enabled = False
        Me.txtHP5.Location = New System.Drawing.Point(175, 147)
        Me.txtHP5.Name = "txtHP5"
        Me.txtHP5.Size = New System.Drawing.Size(61, 20)
        Me.txtHP5.TabIndex = 31
        '
        'txtHP4
        '
        Me.txtHP4.Enabled = False
        Me.txtHP4.Location = New System.Drawing.Point(175, 122)
        Me.txtHP4.Name = "txtHP4"
        Me.txtHP4.Size = New System.Drawing.Size(61, 20)
        Me.txtHP4.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Stage 6"
        '
        'txtJet6
        '
        Me.txtJet6.Location = New System.Drawing.Point(99, 172)
        Me.txtJet6.Name = "txtJet6"
        Me.txtJet6.Size = New System.Drawing.Size(52, 20)
        Me.txtJet6.TabIndex = 28
        '
        'txtJet5
        '
        Me.txtJet5.Location = New System.Drawing.Point(99, 147)
        Me.txtJet5.Name = "txtJet5"
        Me.txtJet5.Size = New System.Drawing.Size(52, 20)
        Me.txtJet5.TabIndex = 27
        '
        'txtJet4
        '
        Me.txtJet4.Location = New System.Drawing.Point(99, 122)
        Me.txtJet4.Name = "txtJet4"
        Me.txtJet4.Size = New System.Drawing.Size(52, 20)
        Me.txtJet4.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Stage 5"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Stage 4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Fuel (lb/hr)"
        '
        'txtFuel3
        '
        Me.txtFuel3.Enabled = False
        Me.txtFuel3.Location = New System.Drawing.Point(269, 96)
        Me.txtFuel3.Name = "txtFuel3"
        Me.txtFuel3.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel3.TabIndex = 22
        '
        'txtFuel2
        '
        Me.txtFuel2.Enabled = False
        Me.txtFuel2.Location = New System.Drawing.Point(269, 71)
        Me.txtFuel2.Name = "txtFuel2"
        Me.txtFuel2.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel2.TabIndex = 21
        '
        'txtFuel1
        '
        Me.txtFuel1.Enabled = False
        Me.txtFuel1.Location = New System.Drawing.Point(269, 46)
        Me.txtFuel1.Name = "txtFuel1"
        Me.txtFuel1.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel1.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(172, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Horsepower"
        '
        'txtHP3
        '
        Me.txtHP3.Enabled = False
        Me.txtHP3.Location = New System.Drawing.Point(175, 96)
        Me.txtHP3.Name = "txtHP3"
        Me.txtHP3.Size = New System.Drawing.Size(61, 20)
        Me.txtHP3.TabIndex = 18
        '
        'txtHP2
        '
        Me.txtHP2.Enabled = False
        Me.txtHP2.Location = New System.Drawing.Point(175, 71)
        Me.txtHP2.Name = "txtHP2"
        Me.txtHP2.Size = New System.Drawing.Size(61, 20)
        Me.txtHP2.TabIndex = 17
        '
        'txtHP1
        '
        Me.txtHP1.Enabled = False
        Me.txtHP1.Location = New System.Drawing.Point(175, 46)
        Me.txtHP1.Name = "txtHP1"
        Me.txtHP1.Size = New System.Drawing.Size(61, 20)
        Me.txtHP1.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Jet Size"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Stage 3"
        '
        'txtJet3
        '
        Me.txtJet3.Location = New System.Drawing.Point(99, 96)
        Me.txtJet3.Name = "txtJet3"
        Me.txtJet3.Size = New System.Drawing.Size(52, 20)
        Me.txtJet3.TabIndex = 13
        '
        'txtJet2
        '
        Me.txtJet2.Location = New System.Drawing.Point(99, 71)
        Me.txtJet2.Name = "txtJet2"
        Me.txtJet2.Size = New System.Drawing.Size(52, 20)
        Me.txtJet2.TabIndex = 5
        '
        'txtJet1
        '
        Me.txtJet1.Location = New System.Drawing.Point(99, 46)
        Me.txtJet1.Name = "txtJet1"
        Me.txtJet1.Size = New System.Drawing.Size(52, 20)
        Me.txtJet1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Stage 2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Stage 1"
        '
        'txtBSFC
        '
        Me.txtBSFC.Location = New System.Drawing.Point(100, 279)
        Me.txtBSFC.Name = "txtBSFC"
        Me.txtBSFC.Size = New System.Drawing.Size(52, 20)
        Me.txtBSFC.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(34, 286)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "BSFC"
        '
        'frmNitrous
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 315)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtBSFC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCalculate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNitrous"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nitrous Calculator"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJet3 As System.Windows.Forms.TextBox
    Friend WithEvents txtJet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtJet1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtHP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtHP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFuel3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFuel2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFuel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBSFC As System.Windows.Forms.TextBox
    Friend WithEvents txtFuel6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFuel5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFuel4 As System.Windows.Forms.TextBox
    Friend WithEvents txtHP6 As System.Windows.Forms.TextBox
    Friend WithEvents txtHP5 As System.Windows.Forms.TextBox
    Friend WithEvents txtHP4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtJet6 As System.Windows.Forms.TextBox
    Friend WithEvents txtJet5 As System.Windows.Forms.TextBox
    Friend WithEvents txtJet4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHPTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtFuelTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
