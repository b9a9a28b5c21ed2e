<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCustomUnits
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboTemp = New System.Windows.Forms.ComboBox()
        Me._lblUnits_0 = New System.Windows.Forms.Label()
        Me.cboAirbox = New System.Windows.Forms.ComboBox()
        Me._lblUnits_1 = New System.Windows.Forms.Label()
        Me.cboPressure = New System.Windows.Forms.ComboBox()
        Me._lblUnits_2 = New System.Windows.Forms.Label()
        Me.cboLambda = New System.Windows.Forms.ComboBox()
        Me._lblUnits_3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(266, 44)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(266, 15)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboTemp)
        Me.GroupBox1.Controls.Add(Me._lblUnits_0)
        Me.GroupBox1.Controls.Add(Me.cboAirbox)
        Me.GroupBox1.Controls.Add(Me._lblUnits_1)
        Me.GroupBox1.Controls.Add(Me.cboPressure)
        Me.GroupBox1.Controls.Add(Me._lblUnits_2)
        Me.GroupBox1.Controls.Add(Me.cboLambda)
        Me.GroupBox1.Controls.Add(Me._lblUnits_3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 150)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Units"
        '
        'cboTemp
        '
        Me.cboTemp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTemp.Items.AddRange(New Object() {"deg C", "deg F"})
        Me.cboTemp.Location = New System.Drawing.Point(110, 26)
        Me.cboTemp.Name = "cboTemp"
        Me.cboTemp.Size = New System.Drawing.Size(110, 22)
        Me.cboTemp.TabIndex = 0
        '
        '_lblUnits_0
        '
        Me._lblUnits_0.Location = New System.Drawing.Point(12, 29)
        Me._lblUnits_0.Name = "_lblUnits_0"
        Me._lblUnits_0.Size = New System.Drawing.Size(90, 17)
        Me._lblUnits_0.Text = "Temperature :"
        '
        'cboAirbox
        '
        Me.cboAirbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAirbox.Items.AddRange(New Object() {"In Hg", "psia", "kpa"})
        Me.cboAirbox.Location = New System.Drawing.Point(110, 56)
        Me.cboAirbox.Name = "cboAirbox"
        Me.cboAirbox.Size = New System.Drawing.Size(110, 22)
        Me.cboAirbox.TabIndex = 1
        '
        '_lblUnits_1
        '
        Me._lblUnits_1.Location = New System.Drawing.Point(12, 59)
        Me._lblUnits_1.Name = "_lblUnits_1"
        Me._lblUnits_1.Size = New System.Drawing.Size(90, 17)
        Me._lblUnits_1.Text = "Manifold :"
        '
        'cboPressure
        '
        Me.cboPressure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressure.Items.AddRange(New Object() {"psi", "Bar"})
        Me.cboPressure.Location = New System.Drawing.Point(110, 86)
        Me.cboPressure.Name = "cboPressure"
        Me.cboPressure.Size = New System.Drawing.Size(110, 22)
        Me.cboPressure.TabIndex = 2
        '
        '_lblUnits_2
        '
        Me._lblUnits_2.Location = New System.Drawing.Point(12, 89)
        Me._lblUnits_2.Name = "_lblUnits_2"
        Me._lblUnits_2.Size = New System.Drawing.Size(90, 17)
        Me._lblUnits_2.Text = "Pressure :"
        '
        'cboLambda
        '
        Me.cboLambda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLambda.Items.AddRange(New Object() {"lambda", "AFR"})
        Me.cboLambda.Location = New System.Drawing.Point(110, 116)
        Me.cboLambda.Name = "cboLambda"
        Me.cboLambda.Size = New System.Drawing.Size(110, 22)
        Me.cboLambda.TabIndex = 3
        '
        '_lblUnits_3
        '
        Me._lblUnits_3.Location = New System.Drawing.Point(12, 119)
        Me._lblUnits_3.Name = "_lblUnits_3"
        Me._lblUnits_3.Size = New System.Drawing.Size(90, 17)
        Me._lblUnits_3.Text = "Air / Fuel :"
        '
        'frmCustomUnits
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(359, 180)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomUnits"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Units"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cboTemp As System.Windows.Forms.ComboBox
    Public WithEvents _lblUnits_0 As System.Windows.Forms.Label
    Public WithEvents cboAirbox As System.Windows.Forms.ComboBox
    Public WithEvents _lblUnits_1 As System.Windows.Forms.Label
    Public WithEvents cboPressure As System.Windows.Forms.ComboBox
    Public WithEvents _lblUnits_2 As System.Windows.Forms.Label
    Public WithEvents cboLambda As System.Windows.Forms.ComboBox
    Public WithEvents _lblUnits_3 As System.Windows.Forms.Label
#End Region 
End Class
