Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    ' PATTERN : the ranks of the open .pat file
    '-------------------------------------------------------------------------------

    ''' <summary>
    ''' Reads the [RANK_nn] sections of iniFile (nn from 00, the section names of the .COD file)
    ''' into Rank(0 … nbr_Of_Ranks - 1). A slot is filled when its section gives a rankName.
    ''' Sections may be renumbered and come in any order, so nbrRankInTheSet is the highest filled
    ''' slot + 1, and a gap stays an empty slot.
    ''' </summary>
    Private Sub Load_Ranks_Infos_from_PAT_file()
        Dim j As Integer
        Dim section As String

        nbrRankInTheSet = 0
        For j = 0 To structures.nbr_Of_Ranks - 1
            section = "RANK_" & Format(j, "00")
            With structures.Rank(j)
                .sampleSet = read_inifile.read_ini(iniFile, section, "sampleSet", "")
                .rankFolder = read_inifile.read_ini(iniFile, section, "sampleFolder", "")
                .rankNumber = read_inifile.read_ini(iniFile, section, "rankNumber", "")
                .rankName = read_inifile.read_ini(iniFile, section, "rankName", "")
                .NormalReleaseFolder = read_inifile.read_ini(iniFile, section, "releaseFolder", "")
                .mediumReleaseFolder = read_inifile.read_ini(iniFile, section, "mediumReleaseFolder", "")
                .mediumDuration = read_inifile.read_ini(iniFile, section, "mediumDuration", "")
                .shortReleaseFolder = read_inifile.read_ini(iniFile, section, "shortReleaseFolder", "")
                .shortDuration = read_inifile.read_ini(iniFile, section, "shortDuration", "")
                ' write_ranks_settings calls ToUpper on the three flags, so each one is "Y" or "N".
                If .NormalReleaseFolder <> "" Then .withSeparateNormalRelease = "Y" Else .withSeparateNormalRelease = "N"
                If .mediumReleaseFolder <> "" Then .withSeparateMediumRelease = "Y" Else .withSeparateMediumRelease = "N"
                If .shortReleaseFolder <> "" Then .withSeparateShortRelease = "Y" Else .withSeparateShortRelease = "N"
                .isPercussive = (read_inifile.read_ini(iniFile, section, "isPercussive", "N").ToUpper = "Y")
                If .rankName <> "" Then nbrRankInTheSet = j + 1
            End With
        Next
    End Sub

    ''' <summary>
    ''' Box cbN shows Rank(N - 1), the index StopsButtons_MouseDown takes from its name. A box of
    ''' an empty slot shows nothing and is disabled, so it can't be picked.
    ''' </summary>
    Private Sub init_rank_textes()
        Dim boxes() As Label = {cb01, cb02, cb03, cb04, cb05, cb06, cb07, cb08, cb09, cb10, _
                                cb11, cb12, cb13, cb14, cb15, cb16, cb17, cb18, cb19, cb20, _
                                cb21, cb22, cb23, cb24, cb25, cb26, cb27, cb28, cb29, cb30, _
                                cb31, cb32, cb33, cb34, cb35, cb36, cb37, cb38, cb39, cb40, _
                                cb41, cb42, cb43, cb44, cb45, cb46, cb47, cb48, cb49, cb50, _
                                cb51, cb52, cb53, cb54, cb55, cb56, cb57, cb58, cb59, cb60, _
                                cb61, cb62, cb63, cb64, cb65, cb66, cb67, cb68, cb69, cb70, _
                                cb71, cb72, cb73, cb74, cb75, cb76, cb77, cb78, cb79, cb80, _
                                cb81, cb82, cb83, cb84, cb85, cb86, cb87, cb88, cb89, cb90}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = structures.Rank(i).rankName
            boxes(i).Enabled = (structures.Rank(i).rankName <> "")
        Next
    End Sub

    ''' <summary>
    ''' Starting values of every manual's stop-rank for each loaded rank. pitch36, pitch96,
    ''' volume36 and volume96 come from the rank's section of the pattern, 0 when absent.
    ''' </summary>
    Private Sub init_stops_Infos()
        Dim m, r As Integer
        Dim section As String
        Dim pitch36, pitch96, volume36, volume96 As Integer

        For r = 0 To nbrRankInTheSet - 1
            If structures.Rank(r).rankName <> "" Then
                section = "RANK_" & Format(r, "00")
                pitch36 = Val(read_inifile.read_ini(iniFile, section, "pitch36", 0))
                pitch96 = Val(read_inifile.read_ini(iniFile, section, "pitch96", 0))
                volume36 = Val(read_inifile.read_ini(iniFile, section, "volume36", 0))
                volume96 = Val(read_inifile.read_ini(iniFile, section, "volume96", 0))
                For m = 0 To structures.nbr_of_manuals - 1
                    With structures.stopRank(m, r)
                        .displayedName = structures.Rank(r).rankName
                        .pitch36 = pitch36
                        .pitch96 = pitch96
                        .volume36 = volume36
                        .volume96 = volume96
                        .pipesLayout = 1
                        .truncationMode = 1
                        .transpo = 0
                        .enclosure = 0
                        .swellBoxModel = 0
                        .tremulantID = 0
                        .tremulantModel = 0
                        ' manualBasicCode (2000 ms) is the reverb tail the .COD file leaves out and
                        ' reads back as its default.
                        .reverbTail = manualBasicCode
                    End With
                    stopTremulantAmp(m, r) = 0
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' swBoxID(m) is manual m's enclosure code (m + 1: distinct and above 0). swellBox(1 … 3) are
    ''' the three preset swell-box models of help_EnclosedManuals: 1 normal, 2 light, 3 heavy.
    ''' </summary>
    Private Sub init_enclosures()
        For m As Integer = 0 To structures.nbr_of_manuals
            swBoxID(m) = m + 1
        Next
        init_swellbox_model(1, 12, 16, 3)
        init_swellbox_model(2, 6, 8, 1)
        init_swellbox_model(3, 20, 24, 6)
    End Sub

    ''' <summary>
    ''' Closed: the box lowers the whole level (attn36, attn96 dB) and the top of the spectrum
    ''' (3000 / 4000 Hz down to 100 / 200 Hz, extra dB at the bottom). Open: the full band.
    ''' </summary>
    Private Sub init_swellbox_model(ByVal model As Integer, ByVal attn36 As Integer, ByVal attn96 As Integer, ByVal extraAttn As Integer)
        With structures.swellBox(model)
            .EnclosureCode = model
            .closed36_OverallAttnDb = attn36
            .closed36_MaxFreqHz = 3000
            .closed36_MinFreqHz = 100
            .Closed36_ExtraAttnAtMinDb = extraAttn
            .open36_MaxFreqHz = 20000
            .open36_MinFreqHz = 20
            .Closed96_OverallAttnDb = attn96
            .closed96_MaxFreqHz = 4000
            .closed96_MinFreqHz = 200
            .closed96_ExtraAttnAtMinDb = extraAttn
            .open96_MaxFreqHz = 20000
            .open96_MinFreqHz = 20
        End With
    End Sub

    '-------------------------------------------------------------------------------
    ' NEW ORGAN
    '-------------------------------------------------------------------------------

    ''' <summary>
    ''' Back to a new organ: ranks and stops emptied, no coupler, only Great active, Great and its
    ''' first rank selected. Positions forced by a .COD file are left as they are.
    ''' </summary>
    Private Sub init_All_New()
        Dim m, r As Integer

        For r = 0 To structures.nbr_Of_Ranks
            structures.Rank(r) = New StructureRank
            With structures.Rank(r)
                .sampleSet = ""
                .rankFolder = ""
                .rankNumber = ""
                .rankName = ""
                .withSeparateNormalRelease = "N"
                .NormalReleaseFolder = ""
                .withSeparateMediumRelease = "N"
                .mediumReleaseFolder = ""
                .mediumDuration = ""
                .withSeparateShortRelease = "N"
                .shortReleaseFolder = ""
                .shortDuration = ""
                .truncationMode = 1
                .reverbTail = ""
            End With
        Next
        nbrRankInTheSet = 0

        For m = 0 To structures.nbr_of_manuals
            For r = 0 To structures.nbr_Of_Ranks
                structures.stopRank(m, r) = New structureStop_Rank
                With structures.stopRank(m, r)
                    .displayedName = ""
                    .tremulantFile = ""
                    .pipesLayout = 1
                    .truncationMode = 1
                    .reverbTail = manualBasicCode
                End With
                stopTremulantAmp(m, r) = 0
            Next
        Next
        totalStopsCount = 0
        TextBoxNbTotalStops.Text = totalStopsCount
        init_rank_textes()

        For Each box As CheckBox In PanelCouplers.Controls.OfType(Of CheckBox)()
            box.Checked = False
        Next
        For i As Integer = 0 To structures.nbr_of_couplers
            structures.coupler(i).checked = False
        Next

        menuAllSwellEnclosed.Checked = False
        menuAllPositiveEnclosed.Checked = False
        menuAllChoirEnclosed.Checked = False
        menuAllSwellWithTremulant.Checked = False

        ' Load_CustomOrgan_Setting's defaults: 32 pedal keys, 49 on each manual.
        For m = 0 To structures.nbr_of_manuals - 1
            structures.manual(m).is_Actived = (m = Great)
            If m = Pedal Then structures.manual(m).numberOfKeys = 32 Else structures.manual(m).numberOfKeys = 49
            structures.manual(m).numberOfDivisionals = 0
        Next
        NumericPedal.Value = 0
        NumericGreat.Value = 0
        NumericSwell.Value = 0
        NumericPositive.Value = 0
        NumericChoir.Value = 0

        ' The manual radio buttons set activeRank to nbr_Of_Ranks, so the selection comes first.
        RadioButtonGreat.Checked = True
        activeManual = Great
        activeRank = 0

        ' No pattern stays open: each template opener names its own after this reset.
        PatternName = ""
        TextBoxPatternName.Text = PatternName
    End Sub

    ''' <summary>
    ''' Every other setting the ODF and .COD writers read: manual names and colours, tremulants,
    ''' keyboard and control styles, wind, tuning, drawstop table and style, background and
    ''' screen; then the positions and the four panels.
    ''' </summary>
    Private Sub init_remaining()
        Dim i As Integer

        ' The .COD keys PEDAL_Actived, GREAT_Divisionals … are built from these names.
        structures.manual(Pedal).name = "PEDAL"
        structures.manual(Great).name = "GREAT"
        structures.manual(Swell).name = "SWELL"
        structures.manual(Positive).name = "POSITIVE"
        structures.manual(choir).name = "CHOIR"
        structures.manual(Pedal).Color = Color.Tan
        structures.manual(Great).Color = Color.Khaki
        structures.manual(Swell).Color = Color.LightGreen
        structures.manual(Positive).Color = Color.LightSteelBlue
        structures.manual(choir).Color = Color.Plum
        ' One tremulant per manual, codes 1 … 5 (write_tremulant), at 6 Hz.
        For i = 0 To structures.nbr_of_manuals - 1
            structures.manual(i).tremID = i + 1
            structures.manual(i).tremulantFreq = 6
        Next
        ' Waveform folders in package 000001 for the tremulant models 1 … 5 of the radio buttons.
        structures.tremulantWaveformFileFolder(1) = "TremulantWaveforms/Flute8"
        structures.tremulantWaveformFileFolder(2) = "TremulantWaveforms/Gambe8"
        structures.tremulantWaveformFileFolder(3) = "TremulantWaveforms/Trumpet8"
        structures.tremulantWaveformFileFolder(4) = "TremulantWaveforms/Salicet4"
        structures.tremulantWaveformFileFolder(5) = "TremulantWaveforms/Piccolo2"

        ' Keyboard styles of r08_custom_manual (manuals) and r10_Hwk_old_pedal_style (pedal).
        structures.console.kbdStyle = 1
        structures.console.pedalStyle = 2
        RadioButtonGenButtonID24.Checked = True
        structures.console.generalStyle = 24
        RadioButtonDivRect.Checked = True
        structures.divisionalStyle = 1
        structures.labelstyle = 39
        For i = 0 To structures.nbr_of_StopKnobs
            structures.stopKnob(i).controlStyleID = 2
        Next
        For i = 0 To structures.nbr_of_couplers
            structures.coupler(i).controlStyleID = 2
        Next
        For i = 0 To structures.nbr_of_manuals
            structures.tremulant(i).controlStyleID = 2
        Next

        ' menuStrongWindFlow gives 10, the normal flow is 1.
        menuStrongWindFlow.Checked = False
        maxflow = 1
        ' TrackBarTuningError counts fifths of a Hz: 5 is 1 Hz.
        TrackBarTuningError.Value = 5
        maxTuningError = TrackBarTuningError.Value / 5
        LabelTuningError.Text = maxTuningError.ToString

        knob_Y_Gap = 10
        MenuYGap10.Checked = True
        MenuYGap20.Checked = False
        MenuYGap30.Checked = False

        If Not CheckBoxLockScreenSize.Checked Then
            screenW = 1016
            screenH = 680
        End If
        PictureBoxBkGrnd1_Click(Nothing, Nothing)

        ' Drawstop styles 0 … 10 of the MenuDrawstopStyle items: size, text colour, images, text
        ' size. Small, large and very large knobs; tabs are wide and low.
        init_custom_button(0, 50, 50, Color.Black, "DrawstopWhiteSmall", 9)
        init_custom_button(1, 60, 60, Color.Black, "DrawstopWhiteLarge", 10)
        init_custom_button(2, 50, 50, Color.Ivory, "DrawstopWoodSmall", 9)
        init_custom_button(3, 60, 60, Color.Ivory, "DrawstopWoodLarge", 10)
        init_custom_button(4, 60, 40, Color.Black, "DrawstopRectangleWhite", 9)
        init_custom_button(5, 60, 40, Color.Ivory, "DrawstopRectangleWood", 9)
        init_custom_button(6, 70, 70, Color.Black, "DrawstopWhiteVeryLarge", 11)
        init_custom_button(7, 70, 70, Color.Ivory, "DrawstopWoodVeryLarge", 11)
        init_custom_button(8, 90, 30, Color.Black, "TabWhite", 9)
        init_custom_button(9, 90, 30, Color.White, "TabRed", 9)
        init_custom_button(10, 90, 30, Color.Black, "TabYellow", 9)
        ' Style 0 is the .COD default (Load_CustomOrgan_Setting); the style method recomputes
        ' every position.
        WhiteSmall(Nothing, Nothing)

        PanelConsole_Paint(Nothing, Nothing)
        PanelRank_Paint(Nothing, Nothing)
        PanelSamples_Paint(Nothing, Nothing)
        PanelParamStop_Paint(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' One drawstop style: w x h pixels, the text colour, the images name-On.bmp, name-Off.bmp
    ''' and name-Mask.bmp (write_custom_display_control_ID_2 puts them in
    ''' HauptwerkStandardImages/), and the text inside a 4-pixel margin.
    ''' </summary>
    Private Sub init_custom_button(ByVal idx As Integer, ByVal w As Integer, ByVal h As Integer, ByVal textColor As Color, ByVal imgName As String, ByVal txtSize As Integer)
        With structures.customButton(idx)
            .w = w
            .h = h
            .r = textColor.R
            .g = textColor.G
            .b = textColor.B
            .imgOn = imgName & "-On.bmp"
            .imgOff = imgName & "-Off.bmp"
            .imgMask = imgName & "-Mask.bmp"
            .txtLeft = 4
            .TxtRight = w - 4
            .TxtTop = 4
            .TxtBottom = h - 4
            .txtSize = txtSize
        End With
    End Sub

End Class
