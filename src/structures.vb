''' <summary>
''' Holds program-wide state in a module, so every member is shared and reachable without
''' qualification. It covers license and language settings, feature switches, layout zones and
''' counts. It also holds fixed-size arrays of ranks, stops, buttons, couplers, tremulants, manuals
''' and swell boxes, whose element types are the structures declared at the end. The arrays take
''' their sizes from the count fields declared above them, at module initialization.
''' </summary>
Module structures
    Public languageFile As String
    Public licenseFile As String
    Public licenseKey As Long
    Public licenseUser As String
    ''' <summary>
    ''' Each form reads these flags separately; English defaults True and the others False, and if
    ''' more than one is True, FormRegister lets English text win over Italian and Italian over
    ''' French.
    ''' </summary>
    Public French As Boolean = False
    Public Italian As Boolean = False
    Public English As Boolean = True
    ''' <summary>
    ''' Declared without a type, so with Option Strict off it is an Object holding the Boolean
    ''' False; FormRegister never sees it, because its own private field of the same name takes
    ''' precedence there.
    ''' </summary>
    Public registred = False
    ''' <summary>
    ''' These feature switches have no initializer, so they start False.
    ''' </summary>
    Public allowCustomSamplesetODF As Boolean
    Public allowEnclosurePage As Boolean
    Public allowWindPage As Boolean
    Public allowKeyboardPage As Boolean
    Public allowControlPage As Boolean
    Public divisionalStyle As Short
    Public labelstyle As Short
    Public console As structureConsole

    ''' <summary>
    ''' These counts act as upper bounds, not element counts: a VB array declaration gives indices 0
    ''' to the value, e.g. Rank(90) holds 91 entries.
    ''' </summary>
    Public nbr_Of_Ranks As Integer = 90
    Public nbr_of_StopRanks As Integer = 90
    Public nbr_of_StopKnobs As Integer = 90

    ''' <summary>
    ''' With 38 couplers, coupler indices run 0..38, and nbr_of_manuals = 5 gives tremulant, manual
    ''' and swellBox indices 0..5.
    ''' </summary>
    Public nbr_of_couplers As Integer = 38
    Public nbr_of_manuals As Integer = 5
    Public knobSelectedStyle As Integer
    Public stopKnobIdx As Integer
    Public TremulantIdx As Integer
    Public zoneDrawknob As structureZone
    Public zoneKeyboards As structureZone
    Public ZoneCouplers As structureZone
    Public zonePedals As structureZone
    Public customImage As structureBkgroundImage
    'DIM FOLDER PER TREMULANT'S WAVEFORM
    Public tremulantWaveformFileFolder(6) As String
    'DIMENSIONS
    Public Grid As Short = 10
    ''' <summary>
    ''' Module fields initialize in declaration order, so these arrays read the counts above at that
    ''' moment; assigning a count later does not resize an existing array, which would take ReDim.
    ''' </summary>
    Public Rank(nbr_Of_Ranks) As StructureRank
    ''' <summary>
    ''' Two-dimensional: the first index runs 0..5 from a literal bound equal to nbr_of_manuals'
    ''' initial value, and the second runs 0..nbr_of_StopRanks, giving 6 x 91 entries.
    ''' </summary>
    Public stopRank(5, nbr_of_StopRanks) As structureStop_Rank
    ''' <summary>
    ''' Fixed bound 11, giving 12 custom button entries with indices 0..11.
    ''' </summary>
    Public customButton(11) As StructureCustomButton
    Public stopKnob(nbr_of_StopKnobs) As structureStopKnob
    Public coupler(nbr_of_couplers) As StructureCoupler
    Public tremulant(nbr_of_manuals) As StructureTremulant
    Public manual(nbr_of_manuals) As StructureManual
    Public swellBox(nbr_of_manuals) As structureSwellBox



    ''' <summary>
    ''' These are value-type structures: copying an element such as manual(2) into a local and
    ''' changing it leaves the array element unchanged, so edits must go through the array index.
    ''' New elements start with Nothing strings, False Booleans and zero numbers.
    ''' </summary>
    Structure structureConsole
        Dim nbrOfGenerals As Integer
        Dim generalsPosX As Integer
        Dim generalsPosX2 As Integer
        Dim generalsPosY As Integer
        Dim pedalStyle As Integer
        Dim kbdStyle As Integer
        Dim generalStyle As Integer
    End Structure
    Structure structureZone
        Dim x As Integer
        Dim y As Integer
        Dim w As Integer
        Dim h As Integer
        Dim gapX As Integer
        Dim gapY As Integer
        Dim wRequired As Integer
        Dim hRequired As Integer
    End Structure
    Structure StructureManual
        'GENERAL DATA
        Dim name As String
        Dim x As Integer
        Dim y As Integer
        Dim forcedX As Integer
        Dim forcedY As Integer
        Dim is_Actived As Boolean
        Dim numberOfKeys As Integer
        Dim controlStyleID As Integer
        'TREMULANT
        Dim need_Tremulant_Knob As Boolean
        Dim tremID As Integer
        Dim tremulantFreq As Integer '/10 hz  0 to 10hz
        Dim tremulantAmpl As Integer  '/10 (3octaves)       db
        'STOPS
        Dim Color As Color
        Dim Has_Stops As Boolean
        Dim numberOfStops As Integer
        'TEXTS
        Dim labelPosX As Integer
        Dim labelPosY As Integer
        Dim labelForcedX As Integer
        Dim labelForcedY As Integer
        Dim labelControlStyleID As Integer
        'KNOBS
        Dim knobsStartPosX As Integer
        'DIVISIONAL
        Dim numberOfDivisionals As Integer
        'DIVISIONAL & DRAWSTOP
        Dim divisionalsPosY As Integer
        Dim divisionalsPosX1 As Integer
        Dim divisionalsPosX2 As Integer
        'DRAWSTOP
        Dim drawstopPosY As Integer
        'SWELLBOX
        Dim need_SwellBox As Boolean
        Dim swellBoxX As Integer
        Dim swellBoxY As Integer
        Dim swellBoxForcedX As Integer
        Dim swellBoxForcedY As Integer
        Dim swellboxControlStyleID As Integer
    End Structure
    Structure StructureRank
        Dim sampleSet As String
        Dim rankFolder As String
        Dim rankNumber As String
        Dim rankName As String
        Dim stopColor As Color
        Dim withSeparateNormalRelease As String
        ''' <summary>
        ''' With no As clause this field is an Object, while the withSeparate fields next to it are
        ''' Strings rather than Booleans, so tests on them compare text.
        ''' </summary>
        Dim NormalReleaseFolder
        Dim withSeparateMediumRelease As String
        Dim mediumReleaseFolder As String
        Dim mediumDuration As String
        Dim withSeparateShortRelease As String
        Dim shortReleaseFolder As String
        Dim shortDuration As String
        Dim isEnclosed As Boolean
        Dim isPercussive As Boolean
        Dim truncationMode As Short
        Dim reverbTail As String
    End Structure
    Structure StructureTremulant
        Dim displayedName As String
        Dim manual As Integer
        Dim code As Integer
        Dim x As Integer
        Dim y As Integer
        Dim forcedX As Integer
        Dim forcedY As Integer
        Dim controlStyleID As Integer
    End Structure
    Structure StructureCoupler
        Dim name As String
        Dim code As Integer
        Dim x As Integer
        Dim y As Integer
        Dim forcedX As Integer
        Dim forcedY As Integer
        Dim checked As Boolean
        Dim allowed As Boolean
        Dim controlStyleID As Integer
    End Structure
    Structure StructureCustomButton
        Dim w As Integer
        Dim h As Integer
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
        Dim imgOn As String
        Dim imgOff As String
        Dim imgMask As String
        Dim txtLeft As Integer
        Dim TxtRight As Integer
        Dim TxtTop As Integer
        Dim TxtBottom As Integer
        Dim txtSize As Integer
    End Structure
    Structure structureBkgroundImage
        Dim name As String
        Dim path As String
        Dim file As String
        Dim folder As String
        Dim required As String
    End Structure
    Structure structureStopKnob
        Dim displayedName As String
        Dim x As Integer
        Dim y As Integer
        Dim forcedX As Integer
        Dim forcedY As Integer
        Dim controlStyleID As Integer
    End Structure
    Structure structureStop_Rank
        Dim displayedName As String
        Dim boxChecked As Boolean
        Dim swellBoxModel As Integer
        Dim isStereo As Boolean
        Dim pipesLayout As Integer
        Dim volume36 As Integer
        Dim volume96 As Integer
        Dim pitch36 As Integer
        Dim pitch96 As Integer
        Dim isTremulated As Boolean
        Dim tremulantID As Short
        Dim tremulantModel As Short
        Dim tremulantFile As String
        Dim transpo As Integer
        Dim enclosure As Integer
        Dim reverbTail As Integer
        Dim truncationMode As Short

    End Structure
    Structure structureSwellBox
        ''' <summary>
        ''' EnclosureCode and Closed36_ExtraAttnAtMinDb have no As clause, so they are Object fields
        ''' that keep whatever type is assigned, unlike their Integer neighbours.
        ''' </summary>
        Dim EnclosureCode
        Dim closed36_OverallAttnDb As Integer
        Dim closed36_MaxFreqHz As Integer
        Dim closed36_MinFreqHz As Integer
        Dim Closed36_ExtraAttnAtMinDb
        Dim open36_MaxFreqHz As Integer
        Dim open36_MinFreqHz As Integer
        Dim Closed96_OverallAttnDb As Integer
        Dim closed96_MaxFreqHz As Integer
        Dim closed96_MinFreqHz As Integer
        Dim closed96_ExtraAttnAtMinDb As Integer
        Dim open96_MaxFreqHz As Integer
        Dim open96_MinFreqHz As Integer
    End Structure
End Module
