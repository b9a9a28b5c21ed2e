Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        cmdFlag9_1.UseVisualStyleBackColor = True
        '
        'cmdFlag9_0
        '
        cmdFlag9_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag9_0.Name = "cmdFlag9_0"
        cmdFlag9_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag9_0.TabIndex = 4
        cmdFlag9_0.Text = "Overrun"
        cmdFlag9_0.UseCompatibleTextRendering = True
        cmdFlag9_0.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        GroupBox10.Controls.Add(cmdFlag8_7)
        GroupBox10.Controls.Add(cmdFlag8_6)
        GroupBox10.Controls.Add(cmdFlag8_5)
        GroupBox10.Controls.Add(cmdFlag8_4)
        GroupBox10.Controls.Add(cmdFlag8_3)
        GroupBox10.Controls.Add(cmdFlag8_2)
        GroupBox10.Controls.Add(cmdFlag8_1)
        GroupBox10.Controls.Add(cmdFlag8_0)
        GroupBox10.Location = New System.Drawing.Point(717, 5)
        GroupBox10.Name = "GroupBox10"
        GroupBox10.Size = New System.Drawing.Size(82, 173)
        GroupBox10.TabIndex = 12
        GroupBox10.TabStop = False
        GroupBox10.Text = "FLGINT"
        '
        'cmdFlag8_7
        '
        cmdFlag8_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag8_7.Name = "cmdFlag8_7"
        cmdFlag8_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_7.TabIndex = 11
        cmdFlag8_7.Text = "FASOK"
        cmdFlag8_7.UseCompatibleTextRendering = True
        cmdFlag8_7.UseVisualStyleBackColor = True
        '
        'cmdFlag8_6
        '
        cmdFlag8_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag8_6.Name = "cmdFlag8_6"
        cmdFlag8_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_6.TabIndex = 10
        cmdFlag8_6.Text = "ASYNC"
        cmdFlag8_6.UseCompatibleTextRendering = True
        cmdFlag8_6.UseVisualStyleBackColor = True
        '
        'cmdFlag8_5
        '
        cmdFlag8_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag8_5.Name = "cmdFlag8_5"
        cmdFlag8_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_5.TabIndex = 9
        cmdFlag8_5.Text = "SYNC"
        cmdFlag8_5.UseCompatibleTextRendering = True
        cmdFlag8_5.UseVisualStyleBackColor = True
        '
        'cmdFlag8_4
        '
        cmdFlag8_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag8_4.Name = "cmdFlag8_4"
        cmdFlag8_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_4.TabIndex = 8
        cmdFlag8_4.Text = "DCM"
        cmdFlag8_4.UseCompatibleTextRendering = True
        cmdFlag8_4.UseVisualStyleBackColor = True
        '
        'cmdFlag8_3
        '
        cmdFlag8_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag8_3.Name = "cmdFlag8_3"
        cmdFlag8_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_3.TabIndex = 7
        cmdFlag8_3.Text = "Stepper"
        cmdFlag8_3.UseCompatibleTextRendering = True
        cmdFlag8_3.UseVisualStyleBackColor = True
        '
        'cmdFlag8_2
        '
        cmdFlag8_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag8_2.Name = "cmdFlag8_2"
        cmdFlag8_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_2.TabIndex = 6
        cmdFlag8_2.Text = "CRKADV"
        cmdFlag8_2.UseCompatibleTextRendering = True
        cmdFlag8_2.UseVisualStyleBackColor = True
        '
        'cmdFlag8_1
        '
        cmdFlag8_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag8_1.Name = "cmdFlag8_1"
        cmdFlag8_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_1.TabIndex = 5
        cmdFlag8_1.Text = "STAGE"
        cmdFlag8_1.UseCompatibleTextRendering = True
        cmdFlag8_1.UseVisualStyleBackColor = True
        '
        'cmdFlag8_0
        '
        cmdFlag8_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag8_0.Name = "cmdFlag8_0"
        cmdFlag8_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag8_0.TabIndex = 4
        cmdFlag8_0.Text = "IGN+"
        cmdFlag8_0.UseCompatibleTextRendering = True
        cmdFlag8_0.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        GroupBox11.Controls.Add(cmdFlag7_7)
        GroupBox11.Controls.Add(cmdFlag7_6)
        GroupBox11.Controls.Add(cmdFlag7_5)
        GroupBox11.Controls.Add(cmdFlag7_4)
        GroupBox11.Controls.Add(cmdFlag7_3)
        GroupBox11.Controls.Add(cmdFlag7_2)
        GroupBox11.Controls.Add(cmdFlag7_1)
        GroupBox11.Controls.Add(cmdFlag7_0)
        GroupBox11.Location = New System.Drawing.Point(629, 5)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New System.Drawing.Size(82, 173)
        GroupBox11.TabIndex = 11
        GroupBox11.TabStop = False
        GroupBox11.Text = "LOG_EN"
        '
        'cmdFlag7_7
        '
        cmdFlag7_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag7_7.Name = "cmdFlag7_7"
        cmdFlag7_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_7.TabIndex = 11
        cmdFlag7_7.Text = "Full"
        cmdFlag7_7.UseCompatibleTextRendering = True
        cmdFlag7_7.UseVisualStyleBackColor = True
        '
        'cmdFlag7_6
        '
        cmdFlag7_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag7_6.Name = "cmdFlag7_6"
        cmdFlag7_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_6.TabIndex = 10
        cmdFlag7_6.Text = "Empty"
        cmdFlag7_6.UseCompatibleTextRendering = True
        cmdFlag7_6.UseVisualStyleBackColor = True
        '
        'cmdFlag7_5
        '
        cmdFlag7_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag7_5.Name = "cmdFlag7_5"
        cmdFlag7_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_5.TabIndex = 9
        cmdFlag7_5.Text = "RPM"
        cmdFlag7_5.UseCompatibleTextRendering = True
        cmdFlag7_5.UseVisualStyleBackColor = True
        '
        'cmdFlag7_4
        '
        cmdFlag7_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag7_4.Name = "cmdFlag7_4"
        cmdFlag7_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_4.TabIndex = 8
        cmdFlag7_4.Text = "Speed"
        cmdFlag7_4.UseCompatibleTextRendering = True
        cmdFlag7_4.UseVisualStyleBackColor = True
        '
        'cmdFlag7_3
        '
        cmdFlag7_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag7_3.Name = "cmdFlag7_3"
        cmdFlag7_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_3.TabIndex = 7
        cmdFlag7_3.Text = "SW 4"
        cmdFlag7_3.UseCompatibleTextRendering = True
        cmdFlag7_3.UseVisualStyleBackColor = True
        '
        'cmdFlag7_2
        '
        cmdFlag7_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag7_2.Name = "cmdFlag7_2"
        cmdFlag7_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_2.TabIndex = 6
        cmdFlag7_2.Text = "SW 3"
        cmdFlag7_2.UseCompatibleTextRendering = True
        cmdFlag7_2.UseVisualStyleBackColor = True
        '
        'cmdFlag7_1
        '
        cmdFlag7_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag7_1.Name = "cmdFlag7_1"
        cmdFlag7_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_1.TabIndex = 5
        cmdFlag7_1.Text = "State"
        cmdFlag7_1.UseCompatibleTextRendering = True
        cmdFlag7_1.UseVisualStyleBackColor = True
        '
        'cmdFlag7_0
        '
        cmdFlag7_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag7_0.Name = "cmdFlag7_0"
        cmdFlag7_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag7_0.TabIndex = 4
        cmdFlag7_0.Text = "Dnload"
        cmdFlag7_0.UseCompatibleTextRendering = True
        cmdFlag7_0.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        GroupBox12.Controls.Add(cmdFlag6_7)
        GroupBox12.Controls.Add(cmdFlag6_6)
        GroupBox12.Controls.Add(cmdFlag6_5)
        GroupBox12.Controls.Add(cmdFlag6_4)
        GroupBox12.Controls.Add(cmdFlag6_3)
        GroupBox12.Controls.Add(cmdFlag6_2)
        GroupBox12.Controls.Add(cmdFlag6_1)
        GroupBox12.Controls.Add(cmdFlag6_0)
        GroupBox12.Location = New System.Drawing.Point(541, 5)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New System.Drawing.Size(82, 173)
        GroupBox12.TabIndex = 10
        GroupBox12.TabStop = False
        GroupBox12.Text = "FLAG 6"
        '
        'cmdFlag6_7
        '
        cmdFlag6_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag6_7.Name = "cmdFlag6_7"
        cmdFlag6_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_7.TabIndex = 11
        cmdFlag6_7.Text = "TPS"
        cmdFlag6_7.UseCompatibleTextRendering = True
        cmdFlag6_7.UseVisualStyleBackColor = True
        '
        'cmdFlag6_6
        '
        cmdFlag6_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag6_6.Name = "cmdFlag6_6"
        cmdFlag6_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_6.TabIndex = 10
        cmdFlag6_6.Text = "RPM"
        cmdFlag6_6.UseCompatibleTextRendering = True
        cmdFlag6_6.UseVisualStyleBackColor = True
        '
        'cmdFlag6_5
        '
        cmdFlag6_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag6_5.Name = "cmdFlag6_5"
        cmdFlag6_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_5.TabIndex = 9
        cmdFlag6_5.Text = "Master"
        cmdFlag6_5.UseCompatibleTextRendering = True
        cmdFlag6_5.UseVisualStyleBackColor = True
        '
        'cmdFlag6_4
        '
        cmdFlag6_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag6_4.Name = "cmdFlag6_4"
        cmdFlag6_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_4.TabIndex = 8
        cmdFlag6_4.Text = "Clutch"
        cmdFlag6_4.UseCompatibleTextRendering = True
        cmdFlag6_4.UseVisualStyleBackColor = True
        '
        'cmdFlag6_3
        '
        cmdFlag6_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag6_3.Name = "cmdFlag6_3"
        cmdFlag6_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_3.TabIndex = 7
        cmdFlag6_3.Text = "Cutoff"
        cmdFlag6_3.UseCompatibleTextRendering = True
        cmdFlag6_3.UseVisualStyleBackColor = True
        '
        'cmdFlag6_2
        '
        cmdFlag6_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag6_2.Name = "cmdFlag6_2"
        cmdFlag6_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_2.TabIndex = 6
        cmdFlag6_2.UseCompatibleTextRendering = True
        cmdFlag6_2.UseVisualStyleBackColor = True
        '
        'cmdFlag6_1
        '
        cmdFlag6_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag6_1.Name = "cmdFlag6_1"
        cmdFlag6_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_1.TabIndex = 5
        cmdFlag6_1.UseCompatibleTextRendering = True
        cmdFlag6_1.UseVisualStyleBackColor = True
        '
        'cmdFlag6_0
        '
        cmdFlag6_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag6_0.Name = "cmdFlag6_0"
        cmdFlag6_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag6_0.TabIndex = 4
        cmdFlag6_0.UseCompatibleTextRendering = True
        cmdFlag6_0.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        GroupBox13.Controls.Add(cmdFlag5_7)
        GroupBox13.Controls.Add(cmdFlag5_6)
        GroupBox13.Controls.Add(cmdFlag5_5)
        GroupBox13.Controls.Add(cmdFlag5_4)
        GroupBox13.Controls.Add(cmdFlag5_3)
        GroupBox13.Controls.Add(Button2)
        GroupBox13.Controls.Add(cmdFlag5_2)
        GroupBox13.Controls.Add(cmdFlag5_1)
        GroupBox13.Controls.Add(cmdFlag5_0)
        GroupBox13.Location = New System.Drawing.Point(453, 5)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New System.Drawing.Size(82, 173)
        GroupBox13.TabIndex = 9
        GroupBox13.TabStop = False
        GroupBox13.Text = "FLAG 5"
        '
        'cmdFlag5_7
        '
        cmdFlag5_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag5_7.Name = "cmdFlag5_7"
        cmdFlag5_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_7.TabIndex = 11
        cmdFlag5_7.Text = "FG7"
        cmdFlag5_7.UseCompatibleTextRendering = True
        cmdFlag5_7.UseVisualStyleBackColor = True
        '
        'cmdFlag5_6
        '
        cmdFlag5_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag5_6.Name = "cmdFlag5_6"
        cmdFlag5_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_6.TabIndex = 10
        cmdFlag5_6.Text = "FG6"
        cmdFlag5_6.UseCompatibleTextRendering = True
        cmdFlag5_6.UseVisualStyleBackColor = True
        '
        'cmdFlag5_5
        '
        cmdFlag5_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag5_5.Name = "cmdFlag5_5"
        cmdFlag5_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_5.TabIndex = 9
        cmdFlag5_5.Text = "IWL_HI"
        cmdFlag5_5.UseCompatibleTextRendering = True
        cmdFlag5_5.UseVisualStyleBackColor = True
        '
        'cmdFlag5_4
        '
        cmdFlag5_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag5_4.Name = "cmdFlag5_4"
        cmdFlag5_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_4.TabIndex = 8
        cmdFlag5_4.Text = "IWLLOW"
        cmdFlag5_4.UseCompatibleTextRendering = True
        cmdFlag5_4.UseVisualStyleBackColor = True
        '
        'cmdFlag5_3
        '
        cmdFlag5_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag5_3.Name = "cmdFlag5_3"
        cmdFlag5_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_3.TabIndex = 7
        cmdFlag5_3.Text = "IDW_HI"
        cmdFlag5_3.UseCompatibleTextRendering = True
        cmdFlag5_3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Button2.Location = New System.Drawing.Point(-176, 78)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(64, 18)
        Button2.TabIndex = 7
        Button2.Text = "H2O T"
        Button2.UseVisualStyleBackColor = True
        '
        'cmdFlag5_2
        '
        cmdFlag5_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag5_2.Name = "cmdFlag5_2"
        cmdFlag5_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_2.TabIndex = 6
        cmdFlag5_2.Text = "IWDLOW"
        cmdFlag5_2.UseCompatibleTextRendering = True
        cmdFlag5_2.UseVisualStyleBackColor = True
        '
        'cmdFlag5_1
        '
        cmdFlag5_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag5_1.Name = "cmdFlag5_1"
        cmdFlag5_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_1.TabIndex = 5
        cmdFlag5_1.Text = "IWI_HI"
        cmdFlag5_1.UseCompatibleTextRendering = True
        cmdFlag5_1.UseVisualStyleBackColor = True
        '
        'cmdFlag5_0
        '
        cmdFlag5_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag5_0.Name = "cmdFlag5_0"
        cmdFlag5_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag5_0.TabIndex = 4
        cmdFlag5_0.Text = "IWILOW"
        cmdFlag5_0.UseCompatibleTextRendering = True
        cmdFlag5_0.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        GroupBox8.Controls.Add(cmdFlag4_7)
        GroupBox8.Controls.Add(cmdFlag4_6)
        GroupBox8.Controls.Add(cmdFlag4_5)
        GroupBox8.Controls.Add(cmdFlag4_4)
        GroupBox8.Controls.Add(cmdFlag4_3)
        GroupBox8.Controls.Add(cmdFlag4_2)
        GroupBox8.Controls.Add(cmdFlag4_1)
        GroupBox8.Controls.Add(cmdFlag4_0)
        GroupBox8.Location = New System.Drawing.Point(365, 5)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(82, 173)
        GroupBox8.TabIndex = 8
        GroupBox8.TabStop = False
        GroupBox8.Text = "FLAG 4"
        '
        'cmdFlag4_7
        '
        cmdFlag4_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag4_7.Name = "cmdFlag4_7"
        cmdFlag4_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_7.TabIndex = 11
        cmdFlag4_7.Text = "FG7"
        cmdFlag4_7.UseCompatibleTextRendering = True
        cmdFlag4_7.UseVisualStyleBackColor = True
        '
        'cmdFlag4_6
        '
        cmdFlag4_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag4_6.Name = "cmdFlag4_6"
        cmdFlag4_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_6.TabIndex = 10
        cmdFlag4_6.Text = "FG6"
        cmdFlag4_6.UseCompatibleTextRendering = True
        cmdFlag4_6.UseVisualStyleBackColor = True
        '
        'cmdFlag4_5
        '
        cmdFlag4_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag4_5.Name = "cmdFlag4_5"
        cmdFlag4_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_5.TabIndex = 9
        cmdFlag4_5.Text = "FG5"
        cmdFlag4_5.UseCompatibleTextRendering = True
        cmdFlag4_5.UseVisualStyleBackColor = True
        '
        'cmdFlag4_4
        '
        cmdFlag4_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag4_4.Name = "cmdFlag4_4"
        cmdFlag4_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_4.TabIndex = 8
        cmdFlag4_4.Text = "FG4"
        cmdFlag4_4.UseCompatibleTextRendering = True
        cmdFlag4_4.UseVisualStyleBackColor = True
        '
        'cmdFlag4_3
        '
        cmdFlag4_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag4_3.Name = "cmdFlag4_3"
        cmdFlag4_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_3.TabIndex = 7
        cmdFlag4_3.Text = "FG3"
        cmdFlag4_3.UseCompatibleTextRendering = True
        cmdFlag4_3.UseVisualStyleBackColor = True
        '
        'cmdFlag4_2
        '
        cmdFlag4_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag4_2.Name = "cmdFlag4_2"
        cmdFlag4_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_2.TabIndex = 6
        cmdFlag4_2.Text = "FG2"
        cmdFlag4_2.UseCompatibleTextRendering = True
        cmdFlag4_2.UseVisualStyleBackColor = True
        '
        'cmdFlag4_1
        '
        cmdFlag4_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag4_1.Name = "cmdFlag4_1"
        cmdFlag4_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_1.TabIndex = 5
        cmdFlag4_1.Text = "FG1"
        cmdFlag4_1.UseCompatibleTextRendering = True
        cmdFlag4_1.UseVisualStyleBackColor = True
        '
        'cmdFlag4_0
        '
        cmdFlag4_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag4_0.Name = "cmdFlag4_0"
        cmdFlag4_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag4_0.TabIndex = 4
        cmdFlag4_0.Text = "FG0"
        cmdFlag4_0.UseCompatibleTextRendering = True
        cmdFlag4_0.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(cmdFlag3_7)
        GroupBox7.Controls.Add(cmdFlag3_6)
        GroupBox7.Controls.Add(cmdFlag3_5)
        GroupBox7.Controls.Add(cmdFlag3_4)
        GroupBox7.Controls.Add(cmdFlag3_3)
        GroupBox7.Controls.Add(cmdFlag3_2)
        GroupBox7.Controls.Add(cmdFlag3_1)
        GroupBox7.Controls.Add(cmdFlag3_0)
        GroupBox7.Location = New System.Drawing.Point(277, 5)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(82, 173)
        GroupBox7.TabIndex = 7
        GroupBox7.TabStop = False
        GroupBox7.Text = "FLAG 3"
        '
        'cmdFlag3_7
        '
        cmdFlag3_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag3_7.Name = "cmdFlag3_7"
        cmdFlag3_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_7.TabIndex = 11
        cmdFlag3_7.Text = "IWB_HI"
        cmdFlag3_7.UseCompatibleTextRendering = True
        cmdFlag3_7.UseVisualStyleBackColor = True
        '
        'cmdFlag3_6
        '
        cmdFlag3_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag3_6.Name = "cmdFlag3_6"
        cmdFlag3_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_6.TabIndex = 10
        cmdFlag3_6.Text = "IWBLOW"
        cmdFlag3_6.UseCompatibleTextRendering = True
        cmdFlag3_6.UseVisualStyleBackColor = True
        '
        'cmdFlag3_5
        '
        cmdFlag3_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag3_5.Name = "cmdFlag3_5"
        cmdFlag3_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_5.TabIndex = 9
        cmdFlag3_5.Text = "IWL_HI"
        cmdFlag3_5.UseCompatibleTextRendering = True
        cmdFlag3_5.UseVisualStyleBackColor = True
        '
        'cmdFlag3_4
        '
        cmdFlag3_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag3_4.Name = "cmdFlag3_4"
        cmdFlag3_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_4.TabIndex = 8
        cmdFlag3_4.Text = "IWLLOW"
        cmdFlag3_4.UseCompatibleTextRendering = True
        cmdFlag3_4.UseVisualStyleBackColor = True
        '
        'cmdFlag3_3
        '
        cmdFlag3_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag3_3.Name = "cmdFlag3_3"
        cmdFlag3_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_3.TabIndex = 7
        cmdFlag3_3.Text = "IWT_HI"
        cmdFlag3_3.UseCompatibleTextRendering = True
        cmdFlag3_3.UseVisualStyleBackColor = True
        '
        'cmdFlag3_2
        '
        cmdFlag3_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag3_2.Name = "cmdFlag3_2"
        cmdFlag3_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_2.TabIndex = 6
        cmdFlag3_2.Text = "IWTLOW"
        cmdFlag3_2.UseCompatibleTextRendering = True
        cmdFlag3_2.UseVisualStyleBackColor = True
        '
        'cmdFlag3_1
        '
        cmdFlag3_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag3_1.Name = "cmdFlag3_1"
        cmdFlag3_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_1.TabIndex = 5
        cmdFlag3_1.Text = "IWP_HI"
        cmdFlag3_1.UseCompatibleTextRendering = True
        cmdFlag3_1.UseVisualStyleBackColor = True
        '
        'cmdFlag3_0
        '
        cmdFlag3_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag3_0.Name = "cmdFlag3_0"
        cmdFlag3_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag3_0.TabIndex = 4
        cmdFlag3_0.Text = "IWPLOW"
        cmdFlag3_0.UseCompatibleTextRendering = True
        cmdFlag3_0.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(cmdFlag2_7)
        GroupBox6.Controls.Add(Button1)
        GroupBox6.Controls.Add(cmdFlag2_6)
        GroupBox6.Controls.Add(cmdFlag2_5)
        GroupBox6.Controls.Add(cmdFlag2_4)
        GroupBox6.Controls.Add(cmdFlag2_3)
        GroupBox6.Controls.Add(cmdFlag2_2)
        GroupBox6.Controls.Add(cmdFlag2_1)
        GroupBox6.Controls.Add(cmdFlag2_0)
        GroupBox6.Location = New System.Drawing.Point(189, 5)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(82, 173)
        GroupBox6.TabIndex = 6
        GroupBox6.TabStop = False
        GroupBox6.Text = "FLAG 2"
        '
        'cmdFlag2_7
        '
        cmdFlag2_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag2_7.Name = "cmdFlag2_7"
        cmdFlag2_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_7.TabIndex = 11
        cmdFlag2_7.Text = "Trans"
        cmdFlag2_7.UseCompatibleTextRendering = True
        cmdFlag2_7.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Button1.Location = New System.Drawing.Point(-78, 155)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(64, 18)
        Button1.TabIndex = 10
        Button1.UseVisualStyleBackColor = True
        '
        'cmdFlag2_6
        '
        cmdFlag2_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag2_6.Name = "cmdFlag2_6"
        cmdFlag2_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_6.TabIndex = 10
        cmdFlag2_6.Text = "TPS"
        cmdFlag2_6.UseCompatibleTextRendering = True
        cmdFlag2_6.UseVisualStyleBackColor = True
        '
        'cmdFlag2_5
        '
        cmdFlag2_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag2_5.Name = "cmdFlag2_5"
        cmdFlag2_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_5.TabIndex = 9
        cmdFlag2_5.Text = "RPM"
        cmdFlag2_5.UseCompatibleTextRendering = True
        cmdFlag2_5.UseVisualStyleBackColor = True
        '
        'cmdFlag2_4
        '
        cmdFlag2_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag2_4.Name = "cmdFlag2_4"
        cmdFlag2_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_4.TabIndex = 8
        cmdFlag2_4.Text = "Air T"
        cmdFlag2_4.UseCompatibleTextRendering = True
        cmdFlag2_4.UseVisualStyleBackColor = True
        '
        'cmdFlag2_3
        '
        cmdFlag2_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag2_3.Name = "cmdFlag2_3"
        cmdFlag2_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_3.TabIndex = 7
        cmdFlag2_3.Text = "H2O T"
        cmdFlag2_3.UseCompatibleTextRendering = True
        cmdFlag2_3.UseVisualStyleBackColor = True
        '
        'cmdFlag2_2
        '
        cmdFlag2_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag2_2.Name = "cmdFlag2_2"
        cmdFlag2_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_2.TabIndex = 6
        cmdFlag2_2.Text = "Temp Ok"
        cmdFlag2_2.UseCompatibleTextRendering = True
        cmdFlag2_2.UseVisualStyleBackColor = True
        '
        'cmdFlag2_1
        '
        cmdFlag2_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag2_1.Name = "cmdFlag2_1"
        cmdFlag2_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_1.TabIndex = 5
        cmdFlag2_1.Text = "Map On"
        cmdFlag2_1.UseCompatibleTextRendering = True
        cmdFlag2_1.UseVisualStyleBackColor = True
        '
        'cmdFlag2_0
        '
        cmdFlag2_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag2_0.Name = "cmdFlag2_0"
        cmdFlag2_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag2_0.TabIndex = 4
        cmdFlag2_0.Text = "Panel On"
        cmdFlag2_0.UseCompatibleTextRendering = True
        cmdFlag2_0.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(cmdFlag1_7)
        GroupBox5.Controls.Add(cmdFlag1_6)
        GroupBox5.Controls.Add(cmdFlag1_5)
        GroupBox5.Controls.Add(cmdFlag1_4)
        GroupBox5.Controls.Add(cmdFlag1_3)
        GroupBox5.Controls.Add(cmdFlag1_2)
        GroupBox5.Controls.Add(cmdFlag1_1)
        GroupBox5.Controls.Add(cmdFlag1_0)
        GroupBox5.Location = New System.Drawing.Point(101, 5)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(82, 173)
        GroupBox5.TabIndex = 5
        GroupBox5.TabStop = False
        GroupBox5.Text = "FLAG 1"
        '
        'cmdFlag1_7
        '
        cmdFlag1_7.Location = New System.Drawing.Point(10, 144)
        cmdFlag1_7.Name = "cmdFlag1_7"
        cmdFlag1_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_7.TabIndex = 11
        cmdFlag1_7.Text = "Hexload"
        cmdFlag1_7.UseCompatibleTextRendering = True
        cmdFlag1_7.UseVisualStyleBackColor = True
        '
        'cmdFlag1_6
        '
        cmdFlag1_6.Location = New System.Drawing.Point(10, 126)
        cmdFlag1_6.Name = "cmdFlag1_6"
        cmdFlag1_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_6.TabIndex = 10
        cmdFlag1_6.UseCompatibleTextRendering = True
        cmdFlag1_6.UseVisualStyleBackColor = True
        '
        'cmdFlag1_5
        '
        cmdFlag1_5.Location = New System.Drawing.Point(10, 108)
        cmdFlag1_5.Name = "cmdFlag1_5"
        cmdFlag1_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_5.TabIndex = 9
        cmdFlag1_5.UseCompatibleTextRendering = True
        cmdFlag1_5.UseVisualStyleBackColor = True
        '
        'cmdFlag1_4
        '
        cmdFlag1_4.Location = New System.Drawing.Point(10, 90)
        cmdFlag1_4.Name = "cmdFlag1_4"
        cmdFlag1_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_4.TabIndex = 8
        cmdFlag1_4.UseCompatibleTextRendering = True
        cmdFlag1_4.UseVisualStyleBackColor = True
        '
        'cmdFlag1_3
        '
        cmdFlag1_3.Location = New System.Drawing.Point(10, 72)
        cmdFlag1_3.Name = "cmdFlag1_3"
        cmdFlag1_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_3.TabIndex = 7
        cmdFlag1_3.UseCompatibleTextRendering = True
        cmdFlag1_3.UseVisualStyleBackColor = True
        '
        'cmdFlag1_2
        '
        cmdFlag1_2.Location = New System.Drawing.Point(10, 54)
        cmdFlag1_2.Name = "cmdFlag1_2"
        cmdFlag1_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_2.TabIndex = 6
        cmdFlag1_2.Text = "BT INI"
        cmdFlag1_2.UseCompatibleTextRendering = True
        cmdFlag1_2.UseVisualStyleBackColor = True
        '
        'cmdFlag1_1
        '
        cmdFlag1_1.Location = New System.Drawing.Point(10, 36)
        cmdFlag1_1.Name = "cmdFlag1_1"
        cmdFlag1_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_1.TabIndex = 5
        cmdFlag1_1.Text = "SLF Flag"
        cmdFlag1_1.UseCompatibleTextRendering = True
        cmdFlag1_1.UseVisualStyleBackColor = True
        '
        'cmdFlag1_0
        '
        cmdFlag1_0.Location = New System.Drawing.Point(10, 18)
        cmdFlag1_0.Name = "cmdFlag1_0"
        cmdFlag1_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag1_0.TabIndex = 4
        cmdFlag1_0.Text = "BT CFG"
        cmdFlag1_0.UseCompatibleTextRendering = True
        cmdFlag1_0.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        GroupBox4.Controls.Add(cmdFlag0_7)
        GroupBox4.Controls.Add(cmdFlag0_6)
        GroupBox4.Controls.Add(cmdFlag0_5)
        GroupBox4.Controls.Add(cmdFlag0_4)
        GroupBox4.Controls.Add(cmdFlag0_3)
        GroupBox4.Controls.Add(cmdFlag0_2)
        GroupBox4.Controls.Add(cmdFlag0_1)
        GroupBox4.Controls.Add(cmdFlag0_0)
        GroupBox4.Location = New System.Drawing.Point(13, 5)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(82, 173)
        GroupBox4.TabIndex = 4
        GroupBox4.TabStop = False
        GroupBox4.Text = "FLAG 0"
        '
        'cmdFlag0_7
        '
        cmdFlag0_7.Location = New System.Drawing.Point(6, 144)
        cmdFlag0_7.Name = "cmdFlag0_7"
        cmdFlag0_7.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_7.TabIndex = 11
        cmdFlag0_7.Text = "A/C kick"
        cmdFlag0_7.UseCompatibleTextRendering = True
        cmdFlag0_7.UseVisualStyleBackColor = True
        '
        'cmdFlag0_6
        '
        cmdFlag0_6.Location = New System.Drawing.Point(6, 126)
        cmdFlag0_6.Name = "cmdFlag0_6"
        cmdFlag0_6.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_6.TabIndex = 10
        cmdFlag0_6.Text = "Fuel Trm"
        cmdFlag0_6.UseCompatibleTextRendering = True
        cmdFlag0_6.UseVisualStyleBackColor = True
        '
        'cmdFlag0_5
        '
        cmdFlag0_5.Location = New System.Drawing.Point(6, 108)
        cmdFlag0_5.Name = "cmdFlag0_5"
        cmdFlag0_5.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_5.TabIndex = 9
        cmdFlag0_5.Text = "Spark Trm"
        cmdFlag0_5.UseCompatibleTextRendering = True
        cmdFlag0_5.UseVisualStyleBackColor = True
        '
        'cmdFlag0_4
        '
        cmdFlag0_4.Location = New System.Drawing.Point(6, 90)
        cmdFlag0_4.Name = "cmdFlag0_4"
        cmdFlag0_4.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_4.TabIndex = 8
        cmdFlag0_4.Text = "IAC On"
        cmdFlag0_4.UseCompatibleTextRendering = True
        cmdFlag0_4.UseVisualStyleBackColor = True
        '
        'cmdFlag0_3
        '
        cmdFlag0_3.Location = New System.Drawing.Point(6, 72)
        cmdFlag0_3.Name = "cmdFlag0_3"
        cmdFlag0_3.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_3.TabIndex = 7
        cmdFlag0_3.Text = "Pit Limiter"
        cmdFlag0_3.UseCompatibleTextRendering = True
        cmdFlag0_3.UseVisualStyleBackColor = True
        '
        'cmdFlag0_2
        '
        cmdFlag0_2.Location = New System.Drawing.Point(6, 54)
        cmdFlag0_2.Name = "cmdFlag0_2"
        cmdFlag0_2.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_2.TabIndex = 6
        cmdFlag0_2.Text = "Shift Cut"
        cmdFlag0_2.UseCompatibleTextRendering = True
        cmdFlag0_2.UseVisualStyleBackColor = True
        '
        'cmdFlag0_1
        '
        cmdFlag0_1.Location = New System.Drawing.Point(6, 36)
        cmdFlag0_1.Name = "cmdFlag0_1"
        cmdFlag0_1.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_1.TabIndex = 5
        cmdFlag0_1.Text = "Crank"
        cmdFlag0_1.UseCompatibleTextRendering = True
        cmdFlag0_1.UseVisualStyleBackColor = True
        '
        'cmdFlag0_0
        '
        cmdFlag0_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdFlag0_0.Location = New System.Drawing.Point(6, 18)
        cmdFlag0_0.Name = "cmdFlag0_0"
        cmdFlag0_0.Size = New System.Drawing.Size(64, 18)
        cmdFlag0_0.TabIndex = 4
        cmdFlag0_0.Text = "IAC Init"
        cmdFlag0_0.UseCompatibleTextRendering = True
        cmdFlag0_0.UseVisualStyleBackColor = True
        '
        'tabMemory
        '
        tabMemory.BackColor = System.Drawing.SystemColors.Window
        tabMemory.Controls.Add(lstData)
        tabMemory.Controls.Add(ssAddress)
        tabMemory.Controls.Add(GroupBox3)
        tabMemory.Controls.Add(GroupBox2)
        tabMemory.ImageIndex = 5
        tabMemory.Location = New System.Drawing.Point(4, 4)
        tabMemory.Name = "tabMemory"
        tabMemory.Size = New System.Drawing.Size(1090, 186)
        tabMemory.TabIndex = 4
        tabMemory.Text = "Memory"
        '
        'lstData
        '
        lstData.ContextMenuStrip = mnuMemory
        lstData.Dock = System.Windows.Forms.DockStyle.Left
        lstData.FormattingEnabled = True
        lstData.Location = New System.Drawing.Point(0, 22)
        lstData.Name = "lstData"
        lstData.SelectionMode = System.Windows.Forms.SelectionMode.None
        lstData.Size = New System.Drawing.Size(325, 164)
        lstData.TabIndex = 4
        '
        'mnuMemory
        '
        mnuMemory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {mnuCopyList, ToolStripSeparator33, PrintToolStripMenuItem})
        mnuMemory.Name = "mnuMemory"
        mnuMemory.Size = New System.Drawing.Size(103, 54)
        '
        'mnuCopyList
        '
        mnuCopyList.Image = My.Resources.Resources.copy
        mnuCopyList.Name = "mnuCopyList"
        mnuCopyList.Size = New System.Drawing.Size(102, 22)
        mnuCopyList.Text = "Copy"
        '
        'ToolStripSeparator33
        '
        ToolStripSeparator33.Name = "ToolStripSeparator33"
        ToolStripSeparator33.Size = New System.Drawing.Size(99, 6)
        '
        'PrintToolStripMenuItem
        '
        PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        PrintToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        PrintToolStripMenuItem.Text = "Print"
        '
        'ssAddress
        '
        ssAddress.AutoSize = False
        ssAddress.BackColor = System.Drawing.SystemColors.Control
        ssAddress.Dock = System.Windows.Forms.DockStyle.Top
        ssAddress.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripStatusLabel6})
        ssAddress.Location = New System.Drawing.Point(0, 0)
        ssAddress.Name = "ssAddress"
        ssAddress.Size = New System.Drawing.Size(1090, 22)
        ssAddress.TabIndex = 11
        ssAddress.Text = "Output"
        '
        'ToolStripStatusLabel6
        '
        ToolStripStatusLabel6.AutoSize = False
        ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        ToolStripStatusLabel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        ToolStripStatusLabel6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        ToolStripStatusLabel6.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        ToolStripStatusLabel6.Size = New System.Drawing.Size(1075, 21)
        ToolStripStatusLabel6.Spring = True
        ToolStripStatusLabel6.Text = "Memory"
        ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(cboBlockWR)
        GroupBox3.Controls.Add(txtData)
        GroupBox3.Controls.Add(Label4)
        GroupBox3.Controls.Add(cmdWrite)
        GroupBox3.Controls.Add(txtWrite)
        GroupBox3.Controls.Add(Label3)
        GroupBox3.Location = New System.Drawing.Point(340, 90)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(315, 87)
        GroupBox3.TabIndex = 3
        GroupBox3.TabStop = False
        GroupBox3.Text = "Write"
        '
        'cboBlockWR
        '
        cboBlockWR.FormattingEnabled = True
        cboBlockWR.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        cboBlockWR.Location = New System.Drawing.Point(108, 25)
        cboBlockWR.Name = "cboBlockWR"
        cboBlockWR.Size = New System.Drawing.Size(49, 21)
        cboBlockWR.TabIndex = 5
        '
        'txtData
        '
        txtData.Location = New System.Drawing.Point(163, 60)
        txtData.Name = "txtData"
        txtData.Size = New System.Drawing.Size(67, 20)
        txtData.TabIndex = 4
        txtData.Text = "00"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(14, 63)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(86, 13)
        Label4.TabIndex = 3
        Label4.Text = "Write Data (Hex)"
        '
        'cmdWrite
        '
        cmdWrite.Location = New System.Drawing.Point(250, 26)
        cmdWrite.Name = "cmdWrite"
        cmdWrite.Size = New System.Drawing.Size(46, 20)
        cmdWrite.TabIndex = 2
        cmdWrite.Text = "WR"
        cmdWrite.UseVisualStyleBackColor = True
        '
        'txtWrite
        '
        txtWrite.Location = New System.Drawing.Point(163, 26)
        txtWrite.Name = "txtWrite"
        txtWrite.Size = New System.Drawing.Size(67, 20)
        txtWrite.TabIndex = 1
        txtWrite.Text = "0000"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(14, 29)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(73, 13)
        Label3.TabIndex = 0
        Label3.Text = "Write Address"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(cboBlockRD)
        GroupBox2.Controls.Add(cmdRead)
        GroupBox2.Controls.Add(txtRead)
        GroupBox2.Controls.Add(Label2)
        GroupBox2.Location = New System.Drawing.Point(340, 25)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(315, 58)
        GroupBox2.TabIndex = 2
        GroupBox2.TabStop = False
        GroupBox2.Text = "Read"
        '
        'cboBlockRD
        '
        cboBlockRD.FormattingEnabled = True
        cboBlockRD.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        cboBlockRD.Location = New System.Drawing.Point(108, 25)
        cboBlockRD.Name = "cboBlockRD"
        cboBlockRD.Size = New System.Drawing.Size(49, 21)
        cboBlockRD.TabIndex = 4
        '
        'cmdRead
        '
        cmdRead.Location = New System.Drawing.Point(250, 25)
        cmdRead.Name = "cmdRead"
        cmdRead.Size = New System.Drawing.Size(46, 20)
        cmdRead.TabIndex = 3
        cmdRead.Text = "RD"
        cmdRead.UseVisualStyleBackColor = True
        '
        'txtRead
        '
        txtRead.Location = New System.Drawing.Point(163, 25)
        txtRead.Name = "txtRead"
        txtRead.Size = New System.Drawing.Size(67, 20)
        txtRead.TabIndex = 2
        txtRead.Text = "0000"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(14, 29)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(74, 13)
        Label2.TabIndex = 0
        Label2.Text = "Read Address"
        '
        'ImageList1
        '
        ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ImageList1.TransparentColor = System.Drawing.Color.Transparent
        ImageList1.Images.SetKeyName(0, "PROP.ico")
        ImageList1.Images.SetKeyName(1, "eventlogWarn.ico")
        ImageList1.Images.SetKeyName(2, "Lambda.ico")
        ImageList1.Images.SetKeyName(3, "math.ico")
        ImageList1.Images.SetKeyName(4, "add-lap.ico")
        ImageList1.Images.SetKeyName(5, "memory.ico")
        ImageList1.Images.SetKeyName(6, "search.ico")
        '
        'stbFiles1
        '
        stbFiles1.BackColor = System.Drawing.SystemColors.Control
        stbFiles1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        stbFiles1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        stbFiles1.Margin = New System.Windows.Forms.Padding(0)
        stbFiles1.Name = "stbFiles1"
        stbFiles1.Size = New System.Drawing.Size(161, 22)
        stbFiles1.Spring = True
        stbFiles1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BlockEdit
        '
        BlockEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {mnuBlockCopy, mnuBlockPaste, ToolStripSeparator11, mnuMultiply, mnuFillRange, mnuOffset, ToolStripSeparator12, mnuInterpolate})
        BlockEdit.Name = "BlockEdit"
        BlockEdit.Size = New System.Drawing.Size(155, 148)
        '
        'mnuBlockCopy
        '
        mnuBlockCopy.Image = CType(resources.GetObject("mnuBlockCopy.Image"), System.Drawing.Image)
        mnuBlockCopy.Name = "mnuBlockCopy"
        mnuBlockCopy.Size = New System.Drawing.Size(154, 22)
        mnuBlockCopy.Text = "&Copy"
        '
        'mnuBlockPaste
        '
        mnuBlockPaste.Image = CType(resources.GetObject("mnuBlockPaste.Image"), System.Drawing.Image)
        mnuBlockPaste.Name = "mnuBlockPaste"
        mnuBlockPaste.Size = New System.Drawing.Size(154, 22)
        mnuBlockPaste.Text = "&Paste"
        '
        'ToolStripSeparator11
        '
        ToolStripSeparator11.Name = "ToolStripSeparator11"
        ToolStripSeparator11.Size = New System.Drawing.Size(151, 6)
        '
        'mnuMultiply
        '
        mnuMultiply.Name = "mnuMultiply"
        mnuMultiply.Size = New System.Drawing.Size(154, 22)
        mnuMultiply.Text = "&Multiply Range"
        '
        'mnuFillRange
        '
        mnuFillRange.Image = My.Resources.Resources.constant
        mnuFillRange.Name = "mnuFillRange"
        mnuFillRange.Size = New System.Drawing.Size(154, 22)
        mnuFillRange.Text = "&Fill Range"
        '
        'mnuOffset
        '
        mnuOffset.Name = "mnuOffset"
        mnuOffset.Size = New System.Drawing.Size(154, 22)
        mnuOffset.Text = "&Offset Range"
        '
        'ToolStripSeparator12
        '
        ToolStripSeparator12.Name = "ToolStripSeparator12"
        ToolStripSeparator12.Size = New System.Drawing.Size(151, 6)
        '
        'mnuInterpolate
        '
        mnuInterpolate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuVertical, mnuHorizontal, mnuCorner})
        mnuInterpolate.Image = My.Resources.Resources.math
        mnuInterpolate.Name = "mnuInterpolate"
        mnuInterpolate.Size = New System.Drawing.Size(154, 22)
        mnuInterpolate.Text = "&Interpolate"
        '
    End Sub

End Class
