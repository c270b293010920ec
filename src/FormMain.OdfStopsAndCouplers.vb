' Generates the stop, stop-rank and coupler entries of an organ definition by appending text
' blocks to the rich text box on FormODF. The stop and stop-rank writers share the running rankID
' counter. Each call uses the current value and then increments it, so the order in which callers
' invoke write_stop_rank and write_stop fixes the codes and IDs written. write_couplers walks a
' fixed list of checkboxes and calls write_coupler_code for each one that is checked and enabled.
' That call records the coupler's name and code, applies any forced position, and writes a block
' with fixed default settings. Every block ends with a "--" line and blank lines, and the writers
' advance ProgressBar or couplerCount as they go.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one stoprank block for the rank stopRank(idxman, rank) of manual idxman and uses one
    ''' rankID. The stop code is manualBasicCode plus idxman times 100 plus the current rankID, so
    ''' for idxman 2 and rankID 5 it is manualBasicCode + 205.
    ''' </summary>
    Private Sub write_stop_rank(idxman, rank, rankName)
        'write stop rank

        stopCode = manualBasicCode + idxman * 100 + rankID
        'write the stoprank
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf
        'write a rankstoprank
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<stoprank>"
        ' SecurityElement.Escape turns characters such as < and & in the displayed name into XML
        ' entities before it is joined to the manual name with an underscore.
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<Name>" & manual(idxman).name & "_" & Security.SecurityElement.Escape(stopRank(idxman, rank).displayedName) & "</Name>"

        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<StopCode>" & stopCode & "</StopCode>"
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<RankTypeCode>1</RankTypeCode>"
        ' RankID takes the counter's value before the increment below, so it matches the rankID
        ' used in the stop code above.
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<RankID>" & rankID & "</RankID>"
        ' After this step the next stop or stop-rank call gets a new ID and, through the same
        ' formula, a stop code one higher.
        rankID = rankID + 1

        ' The remaining fields of the block come from the r80_stop_rank resource text, appended
        ' unchanged.
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & My.Resources.r80_stop_rank
        ' A "--" line followed by two CRLFs separates this block from the next one, the same
        ' terminator every writer in this class uses.
        FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "--"
        FormODF.RTB.Text = FormODF.RTB.Text & vbCrLf & vbCrLf
        ' One progress step per written block. ProgressBar.Value throws if set past Maximum, so
        ' the bar's range has to cover every block written.
        ProgressBar.Value = ProgressBar.Value + 1
    End Sub
    ''' <summary>
    ''' Writes the stop block for rank wstop of manual idxman, placing its knob at stopKnob(rankID -
    ''' 1) and using one more rankID.
    ''' </summary>
    Private Sub write_stop(idxman, wstop, stopCounter)
        'write the stop

        Dim rankname As String = Rank(wstop).rankName

        ' The knob index is the rankID value most recently used. If write_stop_rank has just run
        ' with rankID 5, rankID is 6 here and the knob used is stopKnob(5).
        stopKnobIdx = rankID - 1
        With stopKnob(stopKnobIdx)
            ' A positive forcedX or forcedY replaces both coordinates, so forcedX 40 with forcedY
            ' 0 puts the knob at (40, 0). With both at zero, the existing x and y stay.
            If .forcedX > 0 Or .forcedY > 0 Then
                .x = .forcedX
                .y = .forcedY
            End If
            ' Copying the displayed name into the knob keeps the knob record in step with the text
            ' written below.
            .displayedName = stopRank(idxman, wstop).displayedName
            ' Computed from the current rankID, so in the trace above the stop code is
            ' manualBasicCode + idxman * 100 + 6, one above the stop rank written just before.
            stopCode = manualBasicCode + idxman * 100 + rankID
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<stop>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<StopCode>" & stopCode & "</StopCode>"
            ' The Name value puts the numeric stop code before the escaped displayed name, so a
            ' stop code of 306 and the name Flute give 306_Flute.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<Name>" & stopCode & "_" & Security.SecurityElement.Escape(.displayedName) & "</Name>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<DisplayName>" & Security.SecurityElement.Escape(.displayedName) & "</DisplayName>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & My.Resources.r90_stop
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Text>" & Security.SecurityElement.Escape(.displayedName) & "</CustomDisplay1_Text>"
            ' The first custom display goes on display page 1 with the knob's control style and
            ' the x and y settled above.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_ControlStyleID>" & .controlStyleID & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_PosPixels_X>" & .x & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_PosPixels_Y>" & .y & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & My.Resources.r90_stop_part2
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "--"
            FormODF.RTB.Text = FormODF.RTB.Text & vbCrLf & vbCrLf
            ' Advances rankID so the next stop or stop rank written gets a new code and knob
            ' index.
            rankID = rankID + 1
            ProgressBar.Value = ProgressBar.Value + 1
        End With
    End Sub
    ''' <summary>
    ''' Emits a coupler block for each of 38 checkboxes that is both checked and enabled, in the
    ''' fixed order listed, so a disabled checkbox writes nothing even while ticked. Each call
    ''' passes the coupler array slot (0 to 37), a literal coupler code and a display name. No code
    ''' appears twice in the list.
    ''' </summary>
    Private Sub write_couplers()

        If CheckBoxCoupler01.Checked And CheckBoxCoupler01.Enabled Then
            write_coupler_code(0, 1000, "Ped. 16")
        End If
        If CheckBoxCoupler02.Checked And CheckBoxCoupler02.Enabled Then
            write_coupler_code(1, 1001, "Ped. U.O")
        End If
        If CheckBoxCoupler03.Checked And CheckBoxCoupler03.Enabled Then
            write_coupler_code(2, 1002, "Ped. 4")
        End If

        If CheckBoxCoupler04.Checked And CheckBoxCoupler04.Enabled Then
            write_coupler_code(3, 1105, "Grt. 16")
        End If
        If CheckBoxCoupler05.Checked And CheckBoxCoupler05.Enabled Then
            write_coupler_code(4, 1106, "Grt. U.O")
        End If
        If CheckBoxCoupler06.Checked And CheckBoxCoupler06.Enabled Then
            write_coupler_code(5, 1107, "Grt. 4")
        End If

        If CheckBoxCoupler07.Checked And CheckBoxCoupler07.Enabled Then
            write_coupler_code(6, 1005, "Grt. Ped.16")
        End If
        If CheckBoxCoupler08.Checked And CheckBoxCoupler08.Enabled Then
            write_coupler_code(7, 1006, "Grt. Ped.8")
        End If
        If CheckBoxCoupler09.Checked And CheckBoxCoupler09.Enabled Then
            write_coupler_code(8, 1007, "Grt. Ped.4")
        End If

        If CheckBoxCoupler10.Checked And CheckBoxCoupler10.Enabled Then
            write_coupler_code(9, 1210, "Sw. 16")
        End If
        If CheckBoxCoupler11.Checked And CheckBoxCoupler11.Enabled Then
            write_coupler_code(10, 1211, "Sw. U.O")
        End If
        If CheckBoxCoupler12.Checked And CheckBoxCoupler12.Enabled Then
            write_coupler_code(11, 1212, "Sw. 4")
        End If

        If CheckBoxCoupler13.Checked And CheckBoxCoupler13.Enabled Then
            write_coupler_code(12, 1010, "Sw. Ped.16")
        End If
        If CheckBoxCoupler14.Checked And CheckBoxCoupler14.Enabled Then
            write_coupler_code(13, 1011, "Sw. Ped.8")
        End If
        If CheckBoxCoupler15.Checked And CheckBoxCoupler15.Enabled Then
            write_coupler_code(14, 1012, "Sw. Ped.4")
        End If

        If CheckBoxCoupler16.Checked And CheckBoxCoupler16.Enabled Then
            write_coupler_code(15, 1110, "Sw. Grt.16")
        End If
        If CheckBoxCoupler17.Checked And CheckBoxCoupler17.Enabled Then
            write_coupler_code(16, 1111, "Sw. Grt.8")
        End If
        If CheckBoxCoupler18.Checked And CheckBoxCoupler18.Enabled Then
            write_coupler_code(17, 1112, "Sw. Grt.4")
        End If


        If CheckBoxCoupler19.Checked And CheckBoxCoupler19.Enabled Then
            write_coupler_code(18, 1115, "Pos. Grt.16")
        End If
        If CheckBoxCoupler20.Checked And CheckBoxCoupler20.Enabled Then
            write_coupler_code(19, 1116, "Pos. Grt.8")
        End If
        If CheckBoxCoupler21.Checked And CheckBoxCoupler21.Enabled Then
            write_coupler_code(20, 1117, "Pos. Grt.4")
        End If


        If CheckBoxCoupler22.Checked And CheckBoxCoupler22.Enabled Then
            write_coupler_code(21, 1120, "Ch. Grt.16")
        End If
        If CheckBoxCoupler23.Checked And CheckBoxCoupler23.Enabled Then
            write_coupler_code(22, 1121, "Ch. Grt.8")
        End If
        If CheckBoxCoupler24.Checked And CheckBoxCoupler24.Enabled Then
            write_coupler_code(23, 1122, "Ch. Grt.4")
        End If

        If CheckBoxCoupler25.Checked And CheckBoxCoupler25.Enabled Then
            write_coupler_code(24, 1016, "Pos. Ped.8")
        End If
        If CheckBoxCoupler26.Checked And CheckBoxCoupler26.Enabled Then
            write_coupler_code(25, 1216, "Pos. Swell")
        End If
        If CheckBoxCoupler27.Checked And CheckBoxCoupler27.Enabled Then
            write_coupler_code(26, 1317, "Pos. Pos.4")
        End If

        If CheckBoxCoupler28.Checked And CheckBoxCoupler28.Enabled Then
            write_coupler_code(27, 1321, "Ch. Pos.8")
        End If
        If CheckBoxCoupler29.Checked And CheckBoxCoupler29.Enabled Then
            write_coupler_code(28, 1021, "Ch. Ped.8")
        End If
        If CheckBoxCoupler30.Checked And CheckBoxCoupler30.Enabled Then
            write_coupler_code(29, 1221, "Ch. Swell.8")
        End If


        If CheckBoxCoupler31.Checked And CheckBoxCoupler31.Enabled Then
            write_coupler_code(30, 1310, "Sw. Pos.16")
        End If
        If CheckBoxCoupler32.Checked And CheckBoxCoupler32.Enabled Then
            write_coupler_code(31, 1311, "Swell Pos")
        End If
        If CheckBoxCoupler33.Checked And CheckBoxCoupler33.Enabled Then
            write_coupler_code(32, 1312, "Sw. Pos.4")
        End If

        If CheckBoxCoupler34.Checked And CheckBoxCoupler34.Enabled Then
            write_coupler_code(33, 1003, "Ped. Bass")
        End If

        If CheckBoxCoupler35.Checked And CheckBoxCoupler35.Enabled Then
            write_coupler_code(34, 1206, "Grt. Sw")
        End If

        If CheckBoxCoupler36.Checked And CheckBoxCoupler36.Enabled Then
            write_coupler_code(35, 1008, "Grt P. Bass")
        End If

        If CheckBoxCoupler37.Checked And CheckBoxCoupler37.Enabled Then
            write_coupler_code(36, 1416, "Sw. Choir")
        End If


        If CheckBoxCoupler38.Checked And CheckBoxCoupler38.Enabled Then
            write_coupler_code(37, 1013, "Sw. P. Bass")
        End If
    End Sub

    ''' <summary>
    ''' Records name and code in coupler(idx), appends one complete coupler element, then counts it
    ''' in couplerCount. The coupler array needs a slot at idx, and write_couplers uses 0 to 37.
    ''' </summary>
    Private Sub write_coupler_code(idx, code, name)
        coupler(idx).name = name
        coupler(idx).code = code
        With coupler(idx)
            ' Same forced-position rule as for stop knobs: either forced coordinate above zero
            ' replaces both x and y.
            If .forcedX > 0 Or .forcedY > 0 Then
                .x = .forcedX
                .y = .forcedY
            End If
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<coupler>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CouplerCode>" & .code & "</CouplerCode>"
            ' The name is written as given. The names passed by write_couplers hold only letters,
            ' digits, dots and spaces.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<Name>" & .name & "</Name>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<DisplayName>" & .name & "</DisplayName>"
            ' Fixed defaults for every coupler: off at start, latching, stored in divisional and
            ' general combinations, and reachable for MIDI. The division overrides and
            ' sound-effect fields are left empty.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<DefaultToEngaged>n</DefaultToEngaged>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<SwitchIsLatching>Y</SwitchIsLatching>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<StoreInDivisionalCombinations>Y</StoreInDivisionalCombinations>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<StoreInGeneralCombinations>Y</StoreInGeneralCombinations>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<AccessibleForMIDIInputAndOutput>Y</AccessibleForMIDIInputAndOutput>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<OverrideSourceDivisionToSpecifiedDivisionCode></OverrideSourceDivisionToSpecifiedDivisionCode>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<OverrideDestDivisionToSpecifiedDivisionCode></OverrideDestDivisionToSpecifiedDivisionCode>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CoupleDestinationKeyboardRatherThanKeyAction>N</CoupleDestinationKeyboardRatherThanKeyAction>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CouplerCodeFromWhichToCopyState></CouplerCodeFromWhichToCopyState>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<PercussiveEngagingSoundEffect_RankID></PercussiveEngagingSoundEffect_RankID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<PercussiveEngagingSoundEffect_MIDINoteNumber></PercussiveEngagingSoundEffect_MIDINoteNumber>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<PercussiveDisengagingSoundEffect_RankID></PercussiveDisengagingSoundEffect_RankID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<PercussiveDisengagingSoundEffect_MIDINoteNumber></PercussiveDisengagingSoundEffect_MIDINoteNumber>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<SustainingSoundEffect_RankID></SustainingSoundEffect_RankID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<SustainingSoundEffect_MIDINoteNumber>0</SustainingSoundEffect_MIDINoteNumber>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomCoupler_MIDINoteNumIncrementFromSourceToDest>0</CustomCoupler_MIDINoteNumIncrementFromSourceToDest>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomCoupler_KeyActionTypeCode></CustomCoupler_KeyActionTypeCode>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomCoupler_KeyActionEffectCode></CustomCoupler_KeyActionEffectCode>"

            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomCoupler_PipeMIDINoteNum036_PizzOrReitPeriodMs>0</CustomCoupler_PipeMIDINoteNum036_PizzOrReitPeriodMs>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomCoupler_PipeMIDINoteNum096_PizzOrReitPeriodMs>0</CustomCoupler_PipeMIDINoteNum096_PizzOrReitPeriodMs>"

            ' Only the first custom display carries the coupler, using page 1 and the coupler's
            ' style and position. The second display is left empty with zero coordinates.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_DisplayPageID>1</CustomDisplay1_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_Text>" & .name & "</CustomDisplay1_Text>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_ControlStyleID>" & .controlStyleID & "</CustomDisplay1_ControlStyleID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_PosPixels_X>" & .x & "</CustomDisplay1_PosPixels_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay1_PosPixels_Y>" & .y & "</CustomDisplay1_PosPixels_Y>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay2_DisplayPageID></CustomDisplay2_DisplayPageID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay2_Text></CustomDisplay2_Text>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay2_ControlStyleID></CustomDisplay2_ControlStyleID>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay2_PosPixels_X>0</CustomDisplay2_PosPixels_X>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "<CustomDisplay2_PosPixels_Y>0</CustomDisplay2_PosPixels_Y>"

            ' Closes the element opened at the start of this block before the shared separator.
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "</coupler>"
            FormODF.RTB.Text = FormODF.RTB.Text & vbLf & "--"
            FormODF.RTB.Text = FormODF.RTB.Text & vbCrLf & vbCrLf
            ' couplerCount counts written couplers, not checkboxes. Nothing in this class resets
            ' it, so it keeps adding up across calls to write_couplers.
            couplerCount = couplerCount + 1
        End With
    End Sub

End Class
