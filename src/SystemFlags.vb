''' <summary>
''' Paints eleven flag bytes from the status record in ChannelData(2) onto 88 buttons of frmMDIForm,
''' eight buttons per byte. Control runs straight down UpdateFlags with no loop. lngX steps through
''' a run of nine consecutive characters, then jumps to a pair further on, and each byte read is
''' tested against the masks &amp;H1 to &amp;H80 in turn. ChannelData is only read and the form's
''' button colors are only written, so the record must be filled before the call. A record that ends
''' early stops the walk at that point, and every later group is left as it was.
''' </summary>
Module SystemFlags
    
    ''' <summary>
    ''' Refreshes the system flag buttons on frmMDIForm from the status record in ChannelData(2).
    ''' Each character is one flag byte, and bit n of a byte drives the button whose name ends in
    ''' _n. Every button is written on every call, blue for a set bit and transparent for a clear
    ''' one, so no color survives from an earlier record unless the update is cut short by an error.
    ''' The controls are set directly, so this must run on the thread that owns frmMDIForm.
    ''' </summary>
    Sub UpdateFlags()
        ' Any error ends the whole update silently with no message. Buttons already set keep their
        ' new colors, and buttons for later bytes keep whatever colors they had before, so a short
        ' record leaves the window partly updated.
        On Error GoTo Error_Handler
        
        ' Holds the 1-based character position being read. Its values stay between 24 and 44, well
        ' inside the Short range. It is both stepped by one and reset to an absolute value below,
        ' so a new group must be placed with both kinds of move in mind.
        Dim lngX As Short
        ' Reused for every group. Each block overwrites it with a fresh read before testing bits,
        ' so a test moved above its read line would check the previous group's byte.
        Dim byt As Byte
        ' The bytes are read in the order Flag10, Flag0, Flag1, Flag2, Flag3, Flag4, Flag7, Flag8,
        ' Flag9, at positions 24 to 32. The button group a byte drives follows from its position,
        ' not its number, so reordering these blocks moves flags onto the wrong buttons.
        lngX = 24
        ' Mid is 1-based, so position 24 is the 24th character of ChannelData(2). If the record is
        ' shorter than the position, Mid returns an empty string and Asc raises an error. A
        ' character code outside 0 to 255 cannot be stored in a Byte and also raises an error.
        ' Either error jumps to Error_Handler.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        
        '//Flag10_7..0
        If (byt And &H1) > 0 Then
            ' Bit 0 is the mask &H1 and bit 7 is &H80. For a byte of &H05, only _0 and _2 turn
            ' blue and the other six buttons are cleared.
            frmMDIForm.cmdFlag10_0.BackColor = Color.SteelBlue
        Else
            ' The Else branch is what clears a bit that was set on an earlier call. Without it the
            ' button would stay blue after the flag turned off.
            frmMDIForm.cmdFlag10_0.BackColor = Color.Transparent
        End If
        
        ' And with an Integer mask gives either 0 or the mask itself, so > 0 is true exactly when
        ' the bit is set. For byt = &H02 the result is 2, and _1 turns blue.
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag10_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_1.BackColor = Color.Transparent
        End If
        
        ' Bit 2 is mask &H4. A byte of &H0C (12) has bits 2 and 3 set, so this button and _3 turn
        ' blue while _0 and _1 are cleared.
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag10_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_2.BackColor = Color.Transparent
        End If
        
        ' Bit 3 is mask &H8 (8). With byt = &H09, this test and the bit 0 test pass and the other
        ' six fail.
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag10_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_3.BackColor = Color.Transparent
        End If
        
        ' Masks double at each step: &H10 is 16 for bit 4 and &H20 is 32 for bit 5. A byte of &H30
        ' (48) lights _4 and _5 only.
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag10_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag10_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_5.BackColor = Color.Transparent
        End If
        
        ' Bit 6 is mask &H40 (64). A byte of &HC0 (192) lights _6 and _7 and clears _0 to _5.
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag10_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_6.BackColor = Color.Transparent
        End If
        
        ' Bit 7 is the highest bit of the byte. A byte of &HFF sets all eight buttons of this
        ' group to SteelBlue, and &H00 sets all eight to Transparent.
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag10_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag10_7.BackColor = Color.Transparent
        End If
        
        
        '//Flag0_7..0
        
        lngX = lngX + 1
        ' Position 25 holds the Flag0 byte. Each following block advances one character.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        ' Same mask order as the Flag10 group: button _n follows bit n, so each group runs the
        ' same eight tests against its own byte.
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag0_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag0_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag0_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag0_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag0_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag0_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag0_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag0_6.BackColor = Color.Transparent
        End If
    
        ' Byte is unsigned, so a top bit of &H80 reads as 128, not a negative number, and the > 0
        ' test holds for bit 7 as it does for the others.
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag0_7.BackColor = Color.SteelBlue
        Else
            ' Once this group is done, Flag10 and Flag0 reflect the current record even if a later
            ' read fails.
            frmMDIForm.cmdFlag0_7.BackColor = Color.Transparent
        End If
              
        
        '//Flag1_7..0
        
        lngX = lngX + 1
        ' Position 26. If the record is exactly 25 characters long this read fails. The Flag10 and
        ' Flag0 buttons are then refreshed, but every later group keeps its old colors.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag1_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag1_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag1_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag1_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag1_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag1_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag1_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag1_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag1_7.BackColor = Color.Transparent
        End If
        
        
        '//Flag2_7..0
        
        lngX = lngX + 1
        ' Position 27 holds the Flag2 byte.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag2_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag2_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag2_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag2_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag2_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag2_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag2_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag2_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag2_7.BackColor = Color.Transparent
        End If
        
        
        '//Flag3_7..0
        
        lngX = lngX + 1
        ' lngX is now 28. Each increment above moves one character, so inserting a group anywhere
        ' in the run shifts every group after it by one position.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag3_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag3_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag3_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag3_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag3_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag3_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag3_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag3_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag3_7.BackColor = Color.Transparent
        End If
        
        
        '//Flag4_7..0
        
        lngX = lngX + 1
        ' Position 29 is the last group before the button numbering jumps from Flag4 to Flag7.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag4_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag4_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag4_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag4_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag4_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag4_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag4_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag4_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag4_7.BackColor = Color.Transparent
        End If
        
        '//Flag7_7..0
        
        lngX = lngX + 1
        ' Position 30 holds Flag7 directly after Flag4. Flag5 and Flag6 come later in the record,
        ' not here.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        ' The cmdFlag7 buttons take the byte at position 30, so the Flag7 group is refreshed
        ' before Flag8 and Flag9 and before Flag5 and Flag6.
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag7_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag7_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag7_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag7_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag7_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag7_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag7_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag7_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag7_7.BackColor = Color.Transparent
        End If
        
        '//Flag8_7..0
        
        lngX = lngX + 1
        ' Position 31 holds the Flag8 byte.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag8_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag8_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag8_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag8_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag8_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag8_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag8_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag8_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag8_7.BackColor = Color.Transparent
        End If
        
        '//Flag9_7..0
        
        lngX = lngX + 1
        ' Position 32 closes the run of nine consecutive characters that began at 24.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag9_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag9_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag9_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag9_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag9_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag9_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag9_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag9_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag9_7.BackColor = Color.SteelBlue
        Else
            ' After this group lngX is 32. The next block overwrites it with 43 rather than adding
            ' to it, so the Flag5 position does not depend on how many groups come before.
            frmMDIForm.cmdFlag9_7.BackColor = Color.Transparent
        End If
        
        
        '//Flag5_7..0
        
        lngX = 43
        ' Flag5 and Flag6 are read from fixed positions 43 and 44 instead of continuing the run,
        ' so positions 33 to 42 are never read here. The record must hold at least 44 characters
        ' for every button to be refreshed.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        ' The Flag5 group uses the same eight masks. A record of 32 to 42 characters refreshes
        ' nine groups and then fails at the read above, leaving Flag5 and Flag6 unchanged.
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag5_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag5_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag5_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag5_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag5_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag5_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag5_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_6.BackColor = Color.Transparent
        End If
    
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag5_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag5_7.BackColor = Color.Transparent
        End If
        
        '//Flag6_7..0
        
        lngX = lngX + 1
        ' Position 44, the character after the Flag5 byte.
        byt = Asc(Mid(ChannelData(2), lngX, 1))
        ' A record of exactly 43 characters fails at the read above, so Flag5 is refreshed and
        ' Flag6 is not.
        If (byt And &H1) > 0 Then
            frmMDIForm.cmdFlag6_0.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_0.BackColor = Color.Transparent
        End If
        
        If (byt And &H2) > 0 Then
            frmMDIForm.cmdFlag6_1.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_1.BackColor = Color.Transparent
        End If
        
        If (byt And &H4) > 0 Then
            frmMDIForm.cmdFlag6_2.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_2.BackColor = Color.Transparent
        End If
        
        If (byt And &H8) > 0 Then
            frmMDIForm.cmdFlag6_3.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_3.BackColor = Color.Transparent
        End If
        
        If (byt And &H10) > 0 Then
            frmMDIForm.cmdFlag6_4.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_4.BackColor = Color.Transparent
        End If
        
        If (byt And &H20) > 0 Then
            frmMDIForm.cmdFlag6_5.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_5.BackColor = Color.Transparent
        End If
        
        If (byt And &H40) > 0 Then
            frmMDIForm.cmdFlag6_6.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_6.BackColor = Color.Transparent
        End If
    
        ' This is the final button written. After its If block, control falls straight into
        ' Error_Handler_Exit.
        If (byt And &H80) > 0 Then
            frmMDIForm.cmdFlag6_7.BackColor = Color.SteelBlue
        Else
            frmMDIForm.cmdFlag6_7.BackColor = Color.Transparent
        End If
        
' Reached both by falling through on success and by Resume from the handler, so both paths leave
' through the same Exit Sub.
Error_Handler_Exit:
        ' Replaces the GoTo handler. Only Exit Sub follows, so nothing after this point can reach
        ' Error_Handler.
        On Error Resume Next
        
        ' Without this, the success path would run on into Error_Handler and its Resume, which
        ' belongs to the error path.
        Exit Sub
        
' Resume clears the error state before leaving, so the next call starts clean.
Error_Handler:
        
        ' Returns control to the exit label and discards the error. The caller gets no sign from
        ' this routine of whether every button was updated.
        Resume Error_Handler_Exit
        
End Sub

End Module
