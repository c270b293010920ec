' Builds the XML text for one organ rank and appends it, tag by tag, to the RTB text box on
' FormODF. write_rank emits the tags of a rank element in a fixed order. It takes sample and
' release data from structures.Rank and per-stop settings from structures.stopRank, and hands off
' to write_enclosed_rank when the stop has an enclosure. The three public fields are shared across
' calls: rankID numbers the ranks and advances after each one, while maxflow and maxTuningError
' are copied unchanged into every rank. Each call also writes the truncation mode and reverb tail
' back into structures.Rank, and advances ProgressBar by one.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the RankID of the next rank to write. write_rank emits it and then adds one, so
    ''' starting at 1, three calls write 1, 2 and 3 and leave 4.
    ''' </summary>
    Public rankID As Object
    ''' <summary>
    ''' Written unchanged into WindSupply_MaxFlowRandomisationPct for every rank, so one value
    ''' applies to the whole organ.
    ''' </summary>
    Public maxflow As Object
    ''' <summary>
    ''' Written unchanged into Pitch_MaxRandomTuningErrorHz for every rank.
    ''' </summary>
    Public maxTuningError As Object

    ''' <summary>
    ''' Parameters are untyped, so member access on them is late-bound. idxman selects the manual
    ''' and idxstop selects the stop, and each line is appended by rebuilding the whole RTB text.
    ''' </summary>
    Private Sub write_rank(count, [Name], Number, idxman, idxstop)

        ' The rank entry is looked up by stop index alone, not by manual. Stops with the same
        ' idxstop on different manuals therefore read and overwrite the same structures.Rank
        ' entry.
        Dim iRank As Integer = idxstop ' Which rank are we working with?

        ' Write in rank
        FormODF.RTB.Text += vbLf & "<rank>"
        ' With a count of 3 and a displayed name of "Open 8", the Name is the upper-cased manual
        ' name, then "- 3 Open 8".
        FormODF.RTB.Text += vbLf & "<Name>" & structures.manual(idxman).name.ToUpper & "- " & count & " " & Security.SecurityElement.Escape(structures.stopRank(idxman, idxstop).displayedName) & "</Name>"
        ' The current rankID is written here and only incremented at the end, so the ID stays the
        ' same for the whole element.
        FormODF.RTB.Text += vbLf & "<RankID>" & rankID & "</RankID>"
        ' Pipe count and first note are fixed, so every rank spans MIDI notes 36 to 97 whatever
        ' the stop.
        FormODF.RTB.Text += vbLf & "<NumberOfPipes>62</NumberOfPipes>"
        FormODF.RTB.Text += vbLf & "<MIDINoteNumberOfFirstPipe>36</MIDINoteNumberOfFirstPipe>"

        If structures.Rank(iRank).isPercussive Then
            FormODF.RTB.Text += vbLf & "<IsPercussive>Y</IsPercussive>"
        Else
            FormODF.RTB.Text += vbLf & "<IsPercussive>N</IsPercussive>"
        End If
        ' The sample package and main folder come from the rank entry, not the stop, so they
        ' follow idxstop only.
        FormODF.RTB.Text += vbLf & "<Samples_InstallationPackageID>" & structures.Rank(iRank).sampleSet & "</Samples_InstallationPackageID>"
        FormODF.RTB.Text += vbLf & "<Samples_MainSampleFileFolder>" & structures.Rank(iRank).rankFolder & "</Samples_MainSampleFileFolder>"

        ' The test is an exact match on "Y". Any other value, including "y", writes the folder tag
        ' empty.
        If structures.Rank(iRank).withSeparateNormalRelease = "Y" Then  ' normal releases are on folder
            FormODF.RTB.Text += vbLf & "<Samples_RelSampleFileFolderIfRelSamplesStoredInSeparateFiles>" & structures.Rank(iRank).NormalReleaseFolder & "</Samples_RelSampleFileFolderIfRelSamplesStoredInSeparateFiles>"
        Else ' normal releases are elsewhere
            FormODF.RTB.Text += vbLf & "<Samples_RelSampleFileFolderIfRelSamplesStoredInSeparateFiles></Samples_RelSampleFileFolderIfRelSamplesStoredInSeparateFiles>"
        End If

        ' For percussive ranks the short and medium release tags are left out entirely rather than
        ' written empty.
        If Not structures.Rank(iRank).isPercussive Then
            'release length different released
            ' Short releases are accessed by short folder
            FormODF.RTB.Text += vbLf & "<Samples_ShortNoteReleaseSampleFileFolderIfAny>" & structures.Rank(iRank).shortReleaseFolder & "</Samples_ShortNoteReleaseSampleFileFolderIfAny>"

            ' The short release folder tag is always written for non-percussive ranks. Its maximum
            ' note time in ms is added only when the flag is exactly "Y".
            If structures.Rank(iRank).withSeparateShortRelease = "Y" Then
                FormODF.RTB.Text += vbLf & "<Samples_MaxNoteTimeMsForShortNoteReleaseSamplesIfAny>" & structures.Rank(iRank).shortDuration & "</Samples_MaxNoteTimeMsForShortNoteReleaseSamplesIfAny>"
            End If

            ' Medium releases are on middle folder
            FormODF.RTB.Text += vbLf & "<Samples_MediumNoteReleaseSampleFileFolderIfAny>" & structures.Rank(iRank).mediumReleaseFolder & "</Samples_MediumNoteReleaseSampleFileFolderIfAny>"

            ' Same rule as for short releases: the medium duration limit appears only when
            ' withSeparateMediumRelease is "Y".
            If structures.Rank(iRank).withSeparateMediumRelease = "Y" Then
                FormODF.RTB.Text += vbLf & "<Samples_MaxNoteTimeMsForMediumNoteReleaseSamplesIfAny>" & structures.Rank(iRank).mediumDuration & "</Samples_MaxNoteTimeMsForMediumNoteReleaseSamplesIfAny>"
            End If

        End If
        ' A zero increment maps each pipe note to the sample of the same note number.
        FormODF.RTB.Text += vbLf & "<Samples_MIDINoteNumIncrementFromPipesToSamples>0</Samples_MIDINoteNumIncrementFromPipesToSamples>"
        FormODF.RTB.Text += vbLf & "<Samples_RankBasePitch64ftHarmNumIfAssumedTunedToConcertPitch>8</Samples_RankBasePitch64ftHarmNumIfAssumedTunedToConcertPitch>"

        FormODF.RTB.Text += vbLf & "<Position_LayoutOfPipesOnWindchestCode>" & structures.stopRank(idxman, idxstop).pipesLayout & "</Position_LayoutOfPipesOnWindchestCode>"
        FormODF.RTB.Text += vbLf & "<Position_RankDistanceFromListenerMetres>2.8</Position_RankDistanceFromListenerMetres>"

        ' The division code is the one-based manual index, so idxman 0 writes 1 and idxman 2
        ' writes 3.
        FormODF.RTB.Text += vbLf & "<WindSupply_DivisionCodeOfWindchest>" & idxman + 1 & "</WindSupply_DivisionCodeOfWindchest>"
        FormODF.RTB.Text += vbLf & "<WindSupply_MaxFlowRandomisationPct>" & maxflow & "</WindSupply_MaxFlowRandomisationPct>"

        ' Level is given only at the anchor notes 36 and 96. The wind, tremulant and pitch tags
        ' below follow the same two-note pattern.
        FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum036_LevelAdjustDecibels>" & structures.stopRank(idxman, idxstop).volume36.ToString & "</Amp_PipeMIDINoteNum036_LevelAdjustDecibels>"
        FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum096_LevelAdjustDecibels>" & structures.stopRank(idxman, idxstop).volume96.ToString & "</Amp_PipeMIDINoteNum096_LevelAdjustDecibels>"

        ' Int(Rnd() * 3) yields 0, 1 or 2, and it is drawn separately for each note, so notes 36
        ' and 96 can get different wind depths.
        FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum036_WindModelModDepthAdjustDecibels>" & Int(Rnd() * 3) & "</Amp_PipeMIDINoteNum036_WindModelModDepthAdjustDecibels>"
        FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum096_WindModelModDepthAdjustDecibels>" & Int(Rnd() * 3) & "</Amp_PipeMIDINoteNum096_WindModelModDepthAdjustDecibels>"

        ' Tremulant randomisation
        If structures.stopRank(idxman, idxstop).tremulantID > 0 Then
            ' stopTremulantAmp is called once per note. A stop whose tremulantID is zero or below
            ' gets 0 dB at both notes.
            FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum036_TremulantModDepthAdjustDecibels>" & stopTremulantAmp(idxman, idxstop) & "</Amp_PipeMIDINoteNum036_TremulantModDepthAdjustDecibels>"
            FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum096_TremulantModDepthAdjustDecibels>" & stopTremulantAmp(idxman, idxstop) & "</Amp_PipeMIDINoteNum096_TremulantModDepthAdjustDecibels>"
        Else
            FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum036_TremulantModDepthAdjustDecibels>0</Amp_PipeMIDINoteNum036_TremulantModDepthAdjustDecibels>"
            FormODF.RTB.Text += vbLf & "<Amp_PipeMIDINoteNum096_TremulantModDepthAdjustDecibels>0</Amp_PipeMIDINoteNum096_TremulantModDepthAdjustDecibels>"
        End If

        FormODF.RTB.Text += vbLf & "<Pitch_RankBaseOutputPitch64ftHarmonicNum>8</Pitch_RankBaseOutputPitch64ftHarmonicNum>" ' this makes stop possible to move range
        ' The tuning error is the same for every rank, while the per-note adjustments below are
        ' per stop.
        FormODF.RTB.Text += vbLf & "<Pitch_MaxRandomTuningErrorHz>" & maxTuningError & "</Pitch_MaxRandomTuningErrorHz>"
        ' Because + binds tighter than &, the sum is formed before concatenation. With numeric
        ' fields, pitch36 of 5 and transpo of 100 write 105, meaning a shift of one semitone plus
        ' five percent.
        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum036_TuningAdjustPercentSemitones>" & structures.stopRank(idxman, idxstop).pitch36 + structures.stopRank(idxman, idxstop).transpo & "</Pitch_PipeMIDINoteNum036_TuningAdjustPercentSemitones>"
        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum096_TuningAdjustPercentSemitones>" & structures.stopRank(idxman, idxstop).pitch96 + structures.stopRank(idxman, idxstop).transpo & "</Pitch_PipeMIDINoteNum096_TuningAdjustPercentSemitones>"

        ' A positive enclosure code switches to the enclosed block. Zero or below appends the
        ' fixed resource text for an unenclosed rank instead.
        If structures.stopRank(idxman, idxstop).enclosure > 0 Then
            write_enclosed_rank(idxman, idxstop)
        Else
            FormODF.RTB.Text += vbLf & My.Resources.r61_rank_8_not_enclosed
        End If

        ' Tremulants
        If structures.stopRank(idxman, idxstop).tremulantID > 0 Then
            ' Tremulant tags use the same tremulantID > 0 test as the depth tags above, so both
            ' sets are either filled or zero/empty together.
            FormODF.RTB.Text += vbLf & "<Trem_TremulantCode>" & structures.stopRank(idxman, idxstop).tremulantID & "</Trem_TremulantCode>"
            FormODF.RTB.Text += vbLf & "<Trem_SampleInstallationPackageID>1</Trem_SampleInstallationPackageID>"
            ' The waveform folder is looked up in tremulantWaveformFileFolder, indexed by the
            ' stop's tremulantModel.
            FormODF.RTB.Text += vbLf & "<Trem_WaveformSampleFileFolder>" & structures.tremulantWaveformFileFolder(structures.stopRank(idxman, idxstop).tremulantModel) & "</Trem_WaveformSampleFileFolder>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumIncrementFromPipesToTremSamples>0</Trem_MIDINoteNumIncrementFromPipesToTremSamples>"
            FormODF.RTB.Text += vbLf & "<Trem_MaxDepthRandomisationPct>12</Trem_MaxDepthRandomisationPct>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumOfFirstTremmedPipeIfWholeRankNotTremmed>0</Trem_MIDINoteNumOfFirstTremmedPipeIfWholeRankNotTremmed>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumOfLastTremmedPipeIfWholeRankNotTremmed>0</Trem_MIDINoteNumOfLastTremmedPipeIfWholeRankNotTremmed>"
        Else
            ' With no tremulant, every Trem tag is still written empty, so each rank carries the
            ' same tag set.
            FormODF.RTB.Text += vbLf & "<Trem_TremulantCode></Trem_TremulantCode>"
            FormODF.RTB.Text += vbLf & "<Trem_SampleInstallationPackageID></Trem_SampleInstallationPackageID>"
            FormODF.RTB.Text += vbLf & "<Trem_WaveformSampleFileFolder></Trem_WaveformSampleFileFolder>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumIncrementFromPipesToTremSamples></Trem_MIDINoteNumIncrementFromPipesToTremSamples>"
            FormODF.RTB.Text += vbLf & "<Trem_MaxDepthRandomisationPct></Trem_MaxDepthRandomisationPct>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumOfFirstTremmedPipeIfWholeRankNotTremmed></Trem_MIDINoteNumOfFirstTremmedPipeIfWholeRankNotTremmed>"
            FormODF.RTB.Text += vbLf & "<Trem_MIDINoteNumOfLastTremmedPipeIfWholeRankNotTremmed></Trem_MIDINoteNumOfLastTremmedPipeIfWholeRankNotTremmed>"
        End If
        ' The truncation mode is stored back on the rank entry as a side effect. Since that entry
        ' is indexed by idxstop only, a later stop with the same index overwrites it.
        structures.Rank(iRank).truncationMode = structures.stopRank(idxman, idxstop).truncationMode

        FormODF.RTB.Text += vbLf & "<ReverbTailTruncation_ModeCode>" & structures.stopRank(idxman, idxstop).truncationMode & "</ReverbTailTruncation_ModeCode>"
        ' Mode 1 writes an empty decay length and clears reverbTail on the rank. Any other mode
        ' writes the stop's reverbTail and stores it as a string on the rank.
        If structures.stopRank(idxman, idxstop).truncationMode = 1 Then
            structures.Rank(iRank).reverbTail = ""
            FormODF.RTB.Text += vbLf & " <ReverbTailTruncation_DecayLengthAsMsForMiddleCOn8FtStop></ReverbTailTruncation_DecayLengthAsMsForMiddleCOn8FtStop>"
        Else
            structures.Rank(iRank).reverbTail = structures.stopRank(idxman, idxstop).reverbTail.ToString
            FormODF.RTB.Text += vbLf & " <ReverbTailTruncation_DecayLengthAsMsForMiddleCOn8FtStop>" & structures.stopRank(idxman, idxstop).reverbTail & "</ReverbTailTruncation_DecayLengthAsMsForMiddleCOn8FtStop>"
        End If

        ' After the closing tag, a "--" separator and two blank lines divide this rank from the
        ' next one in the text.
        FormODF.RTB.Text += vbLf & "</rank>"
        FormODF.RTB.Text += vbLf & "--"
        FormODF.RTB.Text += vbCrLf & vbCrLf
        ' update
        rankID += 1
        ' The bar advances once per rank, so its Maximum must allow for every rank written.
        ' Otherwise setting Value past Maximum raises ArgumentOutOfRangeException.
        ProgressBar.Value += 1
    End Sub

    ''' <summary>
    ''' Called from write_rank between the pitch tags and the tremulant tags, so its output lands
    ''' inside the open rank element. Pitch modulation and harmonic shaping are all written as 0,
    ''' and only the enclosure filter values vary.
    ''' </summary>
    Private Sub write_enclosed_rank(idxman, idxstop)
        ' nonlinear filters not used yet even in test mode

        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum036_WindModelModDepthAdjustPercent>0</Pitch_PipeMIDINoteNum036_WindModelModDepthAdjustPercent>"
        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum096_WindModelModDepthAdjustPercent>0</Pitch_PipeMIDINoteNum096_WindModelModDepthAdjustPercent>"
        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum036_TremulantModDepthAdjustPercent>0</Pitch_PipeMIDINoteNum036_TremulantModDepthAdjustPercent>"
        FormODF.RTB.Text += vbLf & "<Pitch_PipeMIDINoteNum096_TremulantModDepthAdjustPercent>0</Pitch_PipeMIDINoteNum096_TremulantModDepthAdjustPercent>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum036_3rdAndUpperHarmLvlAdjDb>0</HarmonicShaping_PipeMIDINoteNum036_3rdAndUpperHarmLvlAdjDb>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum096_3rdAndUpperHarmLvlAdjDb>0</HarmonicShaping_PipeMIDINoteNum096_3rdAndUpperHarmLvlAdjDb>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum036_WindModelModDepthAdjDb>0</HarmonicShaping_PipeMIDINoteNum036_WindModelModDepthAdjDb>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum096_WindModelModDepthAdjDb>0</HarmonicShaping_PipeMIDINoteNum096_WindModelModDepthAdjDb>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum036_TremulantModDepthAdjDb>0</HarmonicShaping_PipeMIDINoteNum036_TremulantModDepthAdjDb>"
        FormODF.RTB.Text += vbLf & "<HarmonicShaping_PipeMIDINoteNum096_TremulantModDepthAdjDb>0</HarmonicShaping_PipeMIDINoteNum096_TremulantModDepthAdjDb>"

        ' Unlike IsPercussive, the enclosed flag is written in lowercase.
        FormODF.RTB.Text += vbLf & "<Encl_IsEnclosed>y</Encl_IsEnclosed>"
        ' Model 0 counts as unset. The user is told, and model 1 is saved on the stop, so later
        ' calls for the same stop skip the prompt. This must happen before the swellBox lookups
        ' below, which index by the model.
        If structures.stopRank(idxman, idxstop).swellBoxModel = 0 Then
            MsgBox("Swellbox model was not set. Fenverex has set it for you")
            structures.stopRank(idxman, idxstop).swellBoxModel = 1
        End If
        FormODF.RTB.Text += vbLf & "<Encl_EnclosureCode>" & structures.stopRank(idxman, idxstop).enclosure & "</Encl_EnclosureCode>"

        ' Closed-box filter values for note 36 come from the swellBox entry of the stop's model:
        ' overall attenuation, the frequency range and extra attenuation at the minimum.
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum036_OverallAttnDb>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed36_OverallAttnDb & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum036_OverallAttnDb>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum036_MaxFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed36_MaxFreqHz & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum036_MaxFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum036_MinFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed36_MinFreqHz & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum036_MinFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum036_ExtraAttnAtMinDb>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).Closed36_ExtraAttnAtMinDb & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum036_ExtraAttnAtMinDb>"

        ' The open state takes only a maximum and minimum frequency, with no attenuation values.
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenOpenForPipeMIDINoteNum036_MaxFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).open36_MaxFreqHz & "</Encl_FiltParamWhenOpenForPipeMIDINoteNum036_MaxFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenOpenForPipeMIDINoteNum036_MinFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).open36_MinFreqHz & "</Encl_FiltParamWhenOpenForPipeMIDINoteNum036_MinFreqHz>"

        ' The note 96 group repeats the note 36 layout: closed overall attenuation, frequency
        ' range and extra attenuation, then open frequency range.
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum096_OverallAttnDb>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).Closed96_OverallAttnDb & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum096_OverallAttnDb>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum096_MaxFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed96_MaxFreqHz & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum096_MaxFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum096_MinFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed96_MinFreqHz & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum096_MinFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenClsdForPipeMIDINoteNum096_ExtraAttnAtMinDb>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).closed96_ExtraAttnAtMinDb & "</Encl_FiltParamWhenClsdForPipeMIDINoteNum096_ExtraAttnAtMinDb>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenOpenForPipeMIDINoteNum096_MaxFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).open96_MaxFreqHz & "</Encl_FiltParamWhenOpenForPipeMIDINoteNum096_MaxFreqHz>"
        FormODF.RTB.Text += vbLf & "<Encl_FiltParamWhenOpenForPipeMIDINoteNum096_MinFreqHz>" & structures.swellBox(structures.stopRank(idxman, idxstop).swellBoxModel).open96_MinFreqHz & "</Encl_FiltParamWhenOpenForPipeMIDINoteNum096_MinFreqHz>"

        ' This block ends with CR LF, while the tags within it are separated by LF alone.
        FormODF.RTB.Text += vbCrLf
    End Sub

End Class
