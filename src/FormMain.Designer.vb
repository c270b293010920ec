Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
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

    'Creates, names, captions and places every control the form declares. Sub New calls it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.menu_Files = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenPersonalTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuOpenDefaultTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenFenverexExtendedTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenStAnneMoseleyTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuResetAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_Organs = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Save_Custom_Organ_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Load_Custom_Organ_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Options = New System.Windows.Forms.ToolStripMenuItem
        Me.menuAllSwellEnclosed = New System.Windows.Forms.ToolStripMenuItem
        Me.menuAllPositiveEnclosed = New System.Windows.Forms.ToolStripMenuItem
        Me.menuAllChoirEnclosed = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.menuAllSwellWithTremulant = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.menuStrongWindFlow = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSoundActivated = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.menuManualsLocation = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Parameters = New System.Windows.Forms.ToolStripMenuItem
        Me.YIntervalBeetwenDrawstopsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuYGap10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuYGap20 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuYGap30 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuDrawstopStyle = New System.Windows.Forms.ToolStripMenuItem
        Me.WhiteSmallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhiteLargeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WoodSmallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WoodLargeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.RectangleWhiteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RectangleWoodMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhiteVeryLargeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WoodVeryLargeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.WhiteTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowTabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuCustomImg = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateIniFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHowToStart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.menuAboutUniqueID = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEnclosedManuals = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTrebleAndBassPitch = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuPipesLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSelectUnselectAStop = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuMixingStopsFromDifferentSamplesets = New System.Windows.Forms.ToolStripMenuItem
        Me.menuShortMediumNormalRelease = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WhereAreYourPathsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutFENVEREXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxOrganName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxPatternName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxUniqueID = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBoxNbTotalStops = New System.Windows.Forms.TextBox
        Me.LabelRam = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button_create_ODF = New System.Windows.Forms.Button
        Me.Button_Edit_ODF = New System.Windows.Forms.Button
        Me.Button_Save_ODF = New System.Windows.Forms.Button
        Me.ButtonSaveCOD = New System.Windows.Forms.Button
        Me.ButtonFastControl = New System.Windows.Forms.Button
        Me.ButtonDebug = New System.Windows.Forms.Button
        Me.ButtonInfos = New System.Windows.Forms.Button
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.RadioButtonPedal = New System.Windows.Forms.RadioButton
        Me.RadioButtonGreat = New System.Windows.Forms.RadioButton
        Me.RadioButtonSwell = New System.Windows.Forms.RadioButton
        Me.RadioButtonPositive = New System.Windows.Forms.RadioButton
        Me.RadioButtonChoir = New System.Windows.Forms.RadioButton
        Me.PanelRank = New System.Windows.Forms.Panel
        Me.cb01 = New System.Windows.Forms.Label
        Me.cb02 = New System.Windows.Forms.Label
        Me.cb03 = New System.Windows.Forms.Label
        Me.cb04 = New System.Windows.Forms.Label
        Me.cb05 = New System.Windows.Forms.Label
        Me.cb06 = New System.Windows.Forms.Label
        Me.cb07 = New System.Windows.Forms.Label
        Me.cb08 = New System.Windows.Forms.Label
        Me.cb09 = New System.Windows.Forms.Label
        Me.cb10 = New System.Windows.Forms.Label
        Me.cb11 = New System.Windows.Forms.Label
        Me.cb12 = New System.Windows.Forms.Label
        Me.cb13 = New System.Windows.Forms.Label
        Me.cb14 = New System.Windows.Forms.Label
        Me.cb15 = New System.Windows.Forms.Label
        Me.cb16 = New System.Windows.Forms.Label
        Me.cb17 = New System.Windows.Forms.Label
        Me.cb18 = New System.Windows.Forms.Label
        Me.cb19 = New System.Windows.Forms.Label
        Me.cb20 = New System.Windows.Forms.Label
        Me.cb21 = New System.Windows.Forms.Label
        Me.cb22 = New System.Windows.Forms.Label
        Me.cb23 = New System.Windows.Forms.Label
        Me.cb24 = New System.Windows.Forms.Label
        Me.cb25 = New System.Windows.Forms.Label
        Me.cb26 = New System.Windows.Forms.Label
        Me.cb27 = New System.Windows.Forms.Label
        Me.cb28 = New System.Windows.Forms.Label
        Me.cb29 = New System.Windows.Forms.Label
        Me.cb30 = New System.Windows.Forms.Label
        Me.cb31 = New System.Windows.Forms.Label
        Me.cb32 = New System.Windows.Forms.Label
        Me.cb33 = New System.Windows.Forms.Label
        Me.cb34 = New System.Windows.Forms.Label
        Me.cb35 = New System.Windows.Forms.Label
        Me.cb36 = New System.Windows.Forms.Label
        Me.cb37 = New System.Windows.Forms.Label
        Me.cb38 = New System.Windows.Forms.Label
        Me.cb39 = New System.Windows.Forms.Label
        Me.cb40 = New System.Windows.Forms.Label
        Me.cb41 = New System.Windows.Forms.Label
        Me.cb42 = New System.Windows.Forms.Label
        Me.cb43 = New System.Windows.Forms.Label
        Me.cb44 = New System.Windows.Forms.Label
        Me.cb45 = New System.Windows.Forms.Label
        Me.cb46 = New System.Windows.Forms.Label
        Me.cb47 = New System.Windows.Forms.Label
        Me.cb48 = New System.Windows.Forms.Label
        Me.CB49 = New System.Windows.Forms.Label
        Me.CB50 = New System.Windows.Forms.Label
        Me.CB51 = New System.Windows.Forms.Label
        Me.CB52 = New System.Windows.Forms.Label
        Me.CB53 = New System.Windows.Forms.Label
        Me.CB54 = New System.Windows.Forms.Label
        Me.CB55 = New System.Windows.Forms.Label
        Me.cb56 = New System.Windows.Forms.Label
        Me.CB57 = New System.Windows.Forms.Label
        Me.CB58 = New System.Windows.Forms.Label
        Me.CB59 = New System.Windows.Forms.Label
        Me.CB60 = New System.Windows.Forms.Label
        Me.CB61 = New System.Windows.Forms.Label
        Me.CB62 = New System.Windows.Forms.Label
        Me.CB63 = New System.Windows.Forms.Label
        Me.CB64 = New System.Windows.Forms.Label
        Me.CB65 = New System.Windows.Forms.Label
        Me.CB66 = New System.Windows.Forms.Label
        Me.CB67 = New System.Windows.Forms.Label
        Me.CB68 = New System.Windows.Forms.Label
        Me.CB69 = New System.Windows.Forms.Label
        Me.CB70 = New System.Windows.Forms.Label
        Me.CB71 = New System.Windows.Forms.Label
        Me.CB72 = New System.Windows.Forms.Label
        Me.CB73 = New System.Windows.Forms.Label
        Me.CB74 = New System.Windows.Forms.Label
        Me.CB75 = New System.Windows.Forms.Label
        Me.CB76 = New System.Windows.Forms.Label
        Me.CB77 = New System.Windows.Forms.Label
        Me.CB78 = New System.Windows.Forms.Label
        Me.CB79 = New System.Windows.Forms.Label
        Me.CB80 = New System.Windows.Forms.Label
        Me.CB81 = New System.Windows.Forms.Label
        Me.CB82 = New System.Windows.Forms.Label
        Me.CB83 = New System.Windows.Forms.Label
        Me.CB84 = New System.Windows.Forms.Label
        Me.CB85 = New System.Windows.Forms.Label
        Me.CB86 = New System.Windows.Forms.Label
        Me.CB87 = New System.Windows.Forms.Label
        Me.CB88 = New System.Windows.Forms.Label
        Me.CB89 = New System.Windows.Forms.Label
        Me.CB90 = New System.Windows.Forms.Label
        Me.PanelCouplers = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBoxCoupler01 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler02 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler03 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler04 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler05 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler06 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler07 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler08 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler09 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler10 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler11 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler12 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler13 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler14 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler15 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler16 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler17 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler18 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler19 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler20 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler21 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler22 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler23 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler24 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler25 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler26 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler27 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler28 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler29 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler30 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler31 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler32 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler33 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler34 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler35 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler36 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler37 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCoupler38 = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBoxBkGrnd1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBkGrnd2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBkGrnd3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBkGrnd4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBkGrnd5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxBkGrnd6 = New System.Windows.Forms.PictureBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.NumericScreenw = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.NumericScreenH = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxLockScreenSize = New System.Windows.Forms.CheckBox
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.CheckBoxControlPage = New System.Windows.Forms.CheckBox
        Me.CheckBoxKeyboardPage = New System.Windows.Forms.CheckBox
        Me.CheckBoxWindPage = New System.Windows.Forms.CheckBox
        Me.CheckBoxEnclosurePage = New System.Windows.Forms.CheckBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.NumericGenerals = New System.Windows.Forms.NumericUpDown
        Me.RadioButtonGenButtonID24 = New System.Windows.Forms.RadioButton
        Me.PictureBoxRound = New System.Windows.Forms.PictureBox
        Me.RadioButtonGenToePISTON = New System.Windows.Forms.RadioButton
        Me.PictureBoxToePiston = New System.Windows.Forms.PictureBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBoxGenX = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBoxGenY = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButtonDivRect = New System.Windows.Forms.RadioButton
        Me.PictureBoxDivRect = New System.Windows.Forms.PictureBox
        Me.RadioButtonDivRoundID28 = New System.Windows.Forms.RadioButton
        Me.PictureBoxDivRound = New System.Windows.Forms.PictureBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.PictureBoxLabel01 = New System.Windows.Forms.PictureBox
        Me.PictureBoxLabel = New System.Windows.Forms.PictureBox
        Me.PictureBoxLabel03 = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TrackBarTuningError = New System.Windows.Forms.TrackBar
        Me.LabelTuningError = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.TrackBarGrid = New System.Windows.Forms.TrackBar
        Me.LabelGrid = New System.Windows.Forms.Label
        Me.PanelConsole = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBox_Add_Pedal = New System.Windows.Forms.CheckBox
        Me.TextBoxKeyPedal = New System.Windows.Forms.TextBox
        Me.CheckBox_Add_Great = New System.Windows.Forms.CheckBox
        Me.TextBoxKeyGreat = New System.Windows.Forms.TextBox
        Me.CheckBox_Add_Swell = New System.Windows.Forms.CheckBox
        Me.TextBoxKeySwell = New System.Windows.Forms.TextBox
        Me.CheckBox_Add_Positive = New System.Windows.Forms.CheckBox
        Me.TextBoxKeyPosit = New System.Windows.Forms.TextBox
        Me.CheckBox_Add_Choir = New System.Windows.Forms.CheckBox
        Me.TextBoxKeyChoir = New System.Windows.Forms.TextBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.NumericPedal = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.NumericGreat = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.NumericSwell = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.NumericPositive = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.NumericChoir = New System.Windows.Forms.NumericUpDown
        Me.PanelParamStop = New System.Windows.Forms.Panel
        Me.LabelEditedStop = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBoxDisplayedName = New System.Windows.Forms.TextBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Labelvolume36 = New System.Windows.Forms.Label
        Me.LabelBassVolume = New System.Windows.Forms.Label
        Me.LabelVolume96 = New System.Windows.Forms.Label
        Me.LabelTreebleVolume = New System.Windows.Forms.Label
        Me.TrackBarVolume36 = New System.Windows.Forms.TrackBar
        Me.TrackBarVolume96 = New System.Windows.Forms.TrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxPitch36 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxPitch96 = New System.Windows.Forms.TextBox
        Me.PanelTranspo = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.RadioButtonTranspo0 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTranspo3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTranspo5 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTranspo7 = New System.Windows.Forms.RadioButton
        Me.RadioButtonOctaveUp = New System.Windows.Forms.RadioButton
        Me.RadioButtonOctaveDown = New System.Windows.Forms.RadioButton
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.CheckBoxIsEnclosed = New System.Windows.Forms.CheckBox
        Me.LabelEnclosure = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.NumericSwellBox = New System.Windows.Forms.NumericUpDown
        Me.LabelSboxInfo = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.NumericPipesLayout = New System.Windows.Forms.NumericUpDown
        Me.LabelPipesLayout = New System.Windows.Forms.Label
        Me.CheckBoxIsPercussive = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxSampleSet = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.NumericTruncation = New System.Windows.Forms.NumericUpDown
        Me.LabelTruncation = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelReverb = New System.Windows.Forms.Label
        Me.LabelTremDepth = New System.Windows.Forms.Label
        Me.TrackBarReverb = New System.Windows.Forms.TrackBar
        Me.TrackBarTremulantDepth = New System.Windows.Forms.TrackBar
        Me.PanelSamples = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.LabelActiveManual = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.LabelActiveRank = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.LabelDuration = New System.Windows.Forms.Label
        Me.CheckBoxNormalRelease = New System.Windows.Forms.CheckBox
        Me.LabelNormalReleaseFolder = New System.Windows.Forms.Label
        Me.CheckBoxMediumRelease = New System.Windows.Forms.CheckBox
        Me.LabelMediumReleaseFolder = New System.Windows.Forms.Label
        Me.TextBoxMediumDuration = New System.Windows.Forms.TextBox
        Me.CheckBoxShortRelease = New System.Windows.Forms.CheckBox
        Me.LabelShortReleaseFolder = New System.Windows.Forms.Label
        Me.TextBoxShortDuration = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.LabelTremulant = New System.Windows.Forms.Label
        Me.RadioButtonNoTremulant = New System.Windows.Forms.RadioButton
        Me.RadioButtonTremFlute8 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTremGambe8 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTremTrumpet8 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTremSalicet4 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTremPiccolo2 = New System.Windows.Forms.RadioButton
        Me.RTBox = New System.Windows.Forms.RichTextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.FolderBrowserSampleSet = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelRank.SuspendLayout()
        Me.PanelCouplers.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBoxBkGrnd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBkGrnd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBkGrnd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBkGrnd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBkGrnd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBkGrnd6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.NumericScreenw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericScreenH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.NumericGenerals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxToePiston, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxDivRect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDivRound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBoxLabel01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLabel03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.TrackBarTuningError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.TrackBarGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConsole.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.NumericPedal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericGreat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericSwell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericPositive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericChoir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParamStop.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.TrackBarVolume36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarVolume96, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTranspo.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.NumericSwellBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericPipesLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericTruncation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarReverb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTremulantDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSamples.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_Files, Me.menu_Organs, Me.Menu_Options, Me.Menu_Parameters, Me.Menu_Tools, Me.MenuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1244, 24)
        '
        'menu_Files
        '
        Me.menu_Files.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpenPersonalTemplate, Me.ToolStripSeparator1, Me.MenuOpenDefaultTemplate, Me.MenuOpenFenverexExtendedTemplate, Me.MenuOpenStAnneMoseleyTemplate, Me.ToolStripSeparator2, Me.MenuResetAll, Me.ToolStripMenuItem9, Me.MenuQuit})
        Me.menu_Files.Name = "menu_Files"
        Me.menu_Files.Text = "File"
        '
        'MenuOpenPersonalTemplate
        '
        Me.MenuOpenPersonalTemplate.Name = "MenuOpenPersonalTemplate"
        Me.MenuOpenPersonalTemplate.Text = "Open a personal template (.pat)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'MenuOpenDefaultTemplate
        '
        Me.MenuOpenDefaultTemplate.Name = "MenuOpenDefaultTemplate"
        Me.MenuOpenDefaultTemplate.Text = "Open the default template"
        '
        'MenuOpenFenverexExtendedTemplate
        '
        Me.MenuOpenFenverexExtendedTemplate.Name = "MenuOpenFenverexExtendedTemplate"
        Me.MenuOpenFenverexExtendedTemplate.Text = "Open the extended template"
        '
        'MenuOpenStAnneMoseleyTemplate
        '
        Me.MenuOpenStAnneMoseleyTemplate.Name = "MenuOpenStAnneMoseleyTemplate"
        Me.MenuOpenStAnneMoseleyTemplate.Text = "Open the St-Anne template"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'MenuResetAll
        '
        Me.MenuResetAll.Name = "MenuResetAll"
        Me.MenuResetAll.Text = "Reset all"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'MenuQuit
        '
        Me.MenuQuit.Name = "MenuQuit"
        Me.MenuQuit.Text = "Quit"
        '
        'menu_Organs
        '
        Me.menu_Organs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Save_Custom_Organ_Settings, Me.Menu_Load_Custom_Organ_Setting})
        Me.menu_Organs.Name = "menu_Organs"
        Me.menu_Organs.Text = "Organs"
        '
        'Menu_Save_Custom_Organ_Settings
        '
        Me.Menu_Save_Custom_Organ_Settings.Enabled = False
        Me.Menu_Save_Custom_Organ_Settings.Name = "Menu_Save_Custom_Organ_Settings"
        Me.Menu_Save_Custom_Organ_Settings.Text = "Save custom organ settings (.COD)..."
        '
        'Menu_Load_Custom_Organ_Setting
        '
        Me.Menu_Load_Custom_Organ_Setting.Enabled = False
        Me.Menu_Load_Custom_Organ_Setting.Name = "Menu_Load_Custom_Organ_Setting"
        Me.Menu_Load_Custom_Organ_Setting.Text = "Load custom organ settings (.COD)..."
        '
        'Menu_Options
        '
        Me.Menu_Options.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAllSwellEnclosed, Me.menuAllPositiveEnclosed, Me.menuAllChoirEnclosed, Me.ToolStripMenuItem3, Me.menuAllSwellWithTremulant, Me.ToolStripMenuItem10, Me.menuStrongWindFlow, Me.menuSoundActivated, Me.ToolStripMenuItem5, Me.menuManualsLocation})
        Me.Menu_Options.Enabled = False
        Me.Menu_Options.Name = "Menu_Options"
        Me.Menu_Options.Text = "Options"
        '
        'menuAllSwellEnclosed
        '
        Me.menuAllSwellEnclosed.Name = "menuAllSwellEnclosed"
        Me.menuAllSwellEnclosed.Text = "All Swell enclosed"
        '
        'menuAllPositiveEnclosed
        '
        Me.menuAllPositiveEnclosed.Name = "menuAllPositiveEnclosed"
        Me.menuAllPositiveEnclosed.Text = "All Positive enclosed"
        '
        'menuAllChoirEnclosed
        '
        Me.menuAllChoirEnclosed.Name = "menuAllChoirEnclosed"
        Me.menuAllChoirEnclosed.Text = "All Choir enclosed"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'menuAllSwellWithTremulant
        '
        Me.menuAllSwellWithTremulant.Name = "menuAllSwellWithTremulant"
        Me.menuAllSwellWithTremulant.Text = "All Swell with tremulant"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        '
        'menuStrongWindFlow
        '
        Me.menuStrongWindFlow.Name = "menuStrongWindFlow"
        Me.menuStrongWindFlow.Text = "Strong wind flow"
        '
        'menuSoundActivated
        '
        Me.menuSoundActivated.Name = "menuSoundActivated"
        Me.menuSoundActivated.Text = "Sound activated"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'menuManualsLocation
        '
        Me.menuManualsLocation.Name = "menuManualsLocation"
        Me.menuManualsLocation.Text = "Manuals location: centred"
        '
        'Menu_Parameters
        '
        Me.Menu_Parameters.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YIntervalBeetwenDrawstopsToolStripMenuItem, Me.MenuDrawstopStyle, Me.ToolStripMenuItem6, Me.MenuCustomImg})
        Me.Menu_Parameters.Enabled = False
        Me.Menu_Parameters.Name = "Menu_Parameters"
        Me.Menu_Parameters.Text = "Parameters"
        '
        'YIntervalBeetwenDrawstopsToolStripMenuItem
        '
        Me.YIntervalBeetwenDrawstopsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuYGap10, Me.MenuYGap20, Me.MenuYGap30})
        Me.YIntervalBeetwenDrawstopsToolStripMenuItem.Name = "YIntervalBeetwenDrawstopsToolStripMenuItem"
        Me.YIntervalBeetwenDrawstopsToolStripMenuItem.Text = "Y gap between drawstops"
        '
        'MenuYGap10
        '
        Me.MenuYGap10.Name = "MenuYGap10"
        Me.MenuYGap10.Text = "10"
        '
        'MenuYGap20
        '
        Me.MenuYGap20.Name = "MenuYGap20"
        Me.MenuYGap20.Text = "20"
        '
        'MenuYGap30
        '
        Me.MenuYGap30.Name = "MenuYGap30"
        Me.MenuYGap30.Text = "30"
        '
        'MenuDrawstopStyle
        '
        Me.MenuDrawstopStyle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhiteSmallMenuItem, Me.WhiteLargeMenuItem, Me.WoodSmallMenuItem, Me.WoodLargeMenuItem, Me.ToolStripMenuItem4, Me.RectangleWhiteMenuItem, Me.RectangleWoodMenuItem, Me.WhiteVeryLargeMenuItem, Me.WoodVeryLargeMenuItem, Me.ToolStripMenuItem7, Me.WhiteTabMenuItem, Me.RedTabMenuItem, Me.YellowTabMenuItem})
        Me.MenuDrawstopStyle.Name = "MenuDrawstopStyle"
        Me.MenuDrawstopStyle.Text = "Drawstop style"
        '
        'WhiteSmallMenuItem
        '
        Me.WhiteSmallMenuItem.Name = "WhiteSmallMenuItem"
        Me.WhiteSmallMenuItem.Text = "White small"
        '
        'WhiteLargeMenuItem
        '
        Me.WhiteLargeMenuItem.Name = "WhiteLargeMenuItem"
        Me.WhiteLargeMenuItem.Text = "White large"
        '
        'WoodSmallMenuItem
        '
        Me.WoodSmallMenuItem.Name = "WoodSmallMenuItem"
        Me.WoodSmallMenuItem.Text = "Wood small"
        '
        'WoodLargeMenuItem
        '
        Me.WoodLargeMenuItem.Name = "WoodLargeMenuItem"
        Me.WoodLargeMenuItem.Text = "Wood large"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'RectangleWhiteMenuItem
        '
        Me.RectangleWhiteMenuItem.Name = "RectangleWhiteMenuItem"
        Me.RectangleWhiteMenuItem.Text = "Rectangle white"
        '
        'RectangleWoodMenuItem
        '
        Me.RectangleWoodMenuItem.Name = "RectangleWoodMenuItem"
        Me.RectangleWoodMenuItem.Text = "Rectangle wood"
        '
        'WhiteVeryLargeMenuItem
        '
        Me.WhiteVeryLargeMenuItem.Name = "WhiteVeryLargeMenuItem"
        Me.WhiteVeryLargeMenuItem.Text = "White very large"
        '
        'WoodVeryLargeMenuItem
        '
        Me.WoodVeryLargeMenuItem.Name = "WoodVeryLargeMenuItem"
        Me.WoodVeryLargeMenuItem.Text = "Wood very large"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        'WhiteTabMenuItem
        '
        Me.WhiteTabMenuItem.Name = "WhiteTabMenuItem"
        Me.WhiteTabMenuItem.Text = "White tab"
        '
        'RedTabMenuItem
        '
        Me.RedTabMenuItem.Name = "RedTabMenuItem"
        Me.RedTabMenuItem.Text = "Red tab"
        '
        'YellowTabMenuItem
        '
        Me.YellowTabMenuItem.Name = "YellowTabMenuItem"
        Me.YellowTabMenuItem.Text = "Yellow tab"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'MenuCustomImg
        '
        Me.MenuCustomImg.Name = "MenuCustomImg"
        Me.MenuCustomImg.Text = "Custom background image..."
        '
        'Menu_Tools
        '
        Me.Menu_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateIniFileToolStripMenuItem})
        Me.Menu_Tools.Enabled = False
        Me.Menu_Tools.Name = "Menu_Tools"
        Me.Menu_Tools.Text = "Tools"
        '
        'CreateIniFileToolStripMenuItem
        '
        Me.CreateIniFileToolStripMenuItem.Name = "CreateIniFileToolStripMenuItem"
        Me.CreateIniFileToolStripMenuItem.Text = "Create a pattern (.pat)..."
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHowToStart, Me.ToolStripMenuItem2, Me.menuAboutUniqueID, Me.MenuEnclosedManuals, Me.MenuTrebleAndBassPitch, Me.MenuPipesLayout, Me.MenuSelectUnselectAStop, Me.MenuMixingStopsFromDifferentSamplesets, Me.menuShortMediumNormalRelease, Me.ToolStripMenuItem8, Me.ToolStripMenuItem1, Me.AboutFENVEREXToolStripMenuItem})
        Me.MenuHelp.Name = "MenuHelp"
        Me.MenuHelp.Text = "Help"
        '
        'MenuHowToStart
        '
        Me.MenuHowToStart.Name = "MenuHowToStart"
        Me.MenuHowToStart.Text = "How to start"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'menuAboutUniqueID
        '
        Me.menuAboutUniqueID.Name = "menuAboutUniqueID"
        Me.menuAboutUniqueID.Text = "About the organ unique ID"
        '
        'MenuEnclosedManuals
        '
        Me.MenuEnclosedManuals.Name = "MenuEnclosedManuals"
        Me.MenuEnclosedManuals.Text = "Enclosed manuals"
        '
        'MenuTrebleAndBassPitch
        '
        Me.MenuTrebleAndBassPitch.Name = "MenuTrebleAndBassPitch"
        Me.MenuTrebleAndBassPitch.Text = "Treble and bass pitch"
        '
        'MenuPipesLayout
        '
        Me.MenuPipesLayout.Name = "MenuPipesLayout"
        Me.MenuPipesLayout.Text = "Pipes layout"
        '
        'MenuSelectUnselectAStop
        '
        Me.MenuSelectUnselectAStop.Name = "MenuSelectUnselectAStop"
        Me.MenuSelectUnselectAStop.Text = "Select / unselect a stop"
        '
        'MenuMixingStopsFromDifferentSamplesets
        '
        Me.MenuMixingStopsFromDifferentSamplesets.Name = "MenuMixingStopsFromDifferentSamplesets"
        Me.MenuMixingStopsFromDifferentSamplesets.Text = "Mixing stops from different sample sets"
        '
        'menuShortMediumNormalRelease
        '
        Me.menuShortMediumNormalRelease.Name = "menuShortMediumNormalRelease"
        Me.menuShortMediumNormalRelease.Text = "Short, medium, normal release"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhereAreYourPathsToolStripMenuItem, Me.RegisterToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Paths and registration"
        '
        'WhereAreYourPathsToolStripMenuItem
        '
        Me.WhereAreYourPathsToolStripMenuItem.Name = "WhereAreYourPathsToolStripMenuItem"
        Me.WhereAreYourPathsToolStripMenuItem.Text = "Where are your paths?"
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Text = "Register"
        '
        'AboutFENVEREXToolStripMenuItem
        '
        Me.AboutFENVEREXToolStripMenuItem.Name = "AboutFENVEREXToolStripMenuItem"
        Me.AboutFENVEREXToolStripMenuItem.Text = "About"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label13)
        Me.Panel9.Controls.Add(Me.TextBoxOrganName)
        Me.Panel9.Controls.Add(Me.Label12)
        Me.Panel9.Controls.Add(Me.TextBoxPatternName)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.TextBoxUniqueID)
        Me.Panel9.Controls.Add(Me.Label24)
        Me.Panel9.Controls.Add(Me.TextBoxNbTotalStops)
        Me.Panel9.Controls.Add(Me.LabelRam)
        Me.Panel9.Location = New System.Drawing.Point(4, 28)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1236, 30)
        Me.Panel9.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Organ name"
        '
        'TextBoxOrganName
        '
        Me.TextBoxOrganName.Location = New System.Drawing.Point(84, 4)
        Me.TextBoxOrganName.Name = "TextBoxOrganName"
        Me.TextBoxOrganName.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxOrganName.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(318, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Pattern"
        '
        'TextBoxPatternName
        '
        Me.TextBoxPatternName.Location = New System.Drawing.Point(372, 4)
        Me.TextBoxPatternName.Name = "TextBoxPatternName"
        Me.TextBoxPatternName.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxPatternName.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(586, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Unique ID"
        '
        'TextBoxUniqueID
        '
        Me.TextBoxUniqueID.Location = New System.Drawing.Point(656, 4)
        Me.TextBoxUniqueID.Name = "TextBoxUniqueID"
        Me.TextBoxUniqueID.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxUniqueID.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(730, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Total stops"
        '
        'TextBoxNbTotalStops
        '
        Me.TextBoxNbTotalStops.Location = New System.Drawing.Point(806, 4)
        Me.TextBoxNbTotalStops.Name = "TextBoxNbTotalStops"
        Me.TextBoxNbTotalStops.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxNbTotalStops.TabIndex = 7
        '
        'LabelRam
        '
        Me.LabelRam.AutoSize = True
        Me.LabelRam.Location = New System.Drawing.Point(862, 7)
        Me.LabelRam.Name = "LabelRam"
        Me.LabelRam.TabIndex = 8
        Me.LabelRam.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button_create_ODF)
        Me.Panel1.Controls.Add(Me.Button_Edit_ODF)
        Me.Panel1.Controls.Add(Me.Button_Save_ODF)
        Me.Panel1.Controls.Add(Me.ButtonSaveCOD)
        Me.Panel1.Controls.Add(Me.ButtonFastControl)
        Me.Panel1.Controls.Add(Me.ButtonDebug)
        Me.Panel1.Controls.Add(Me.ButtonInfos)
        Me.Panel1.Controls.Add(Me.ProgressBar)
        Me.Panel1.Location = New System.Drawing.Point(4, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1236, 32)
        Me.Panel1.TabIndex = 1
        '
        'Button_create_ODF
        '
        Me.Button_create_ODF.Location = New System.Drawing.Point(4, 3)
        Me.Button_create_ODF.Name = "Button_create_ODF"
        Me.Button_create_ODF.Size = New System.Drawing.Size(170, 24)
        Me.Button_create_ODF.TabIndex = 0
        Me.Button_create_ODF.Text = "CREATE CUSTOM ORGAN"
        '
        'Button_Edit_ODF
        '
        Me.Button_Edit_ODF.Enabled = False
        Me.Button_Edit_ODF.Location = New System.Drawing.Point(180, 3)
        Me.Button_Edit_ODF.Name = "Button_Edit_ODF"
        Me.Button_Edit_ODF.Size = New System.Drawing.Size(90, 24)
        Me.Button_Edit_ODF.TabIndex = 1
        Me.Button_Edit_ODF.Text = "EDIT ODF"
        '
        'Button_Save_ODF
        '
        Me.Button_Save_ODF.Enabled = False
        Me.Button_Save_ODF.Location = New System.Drawing.Point(276, 3)
        Me.Button_Save_ODF.Name = "Button_Save_ODF"
        Me.Button_Save_ODF.Size = New System.Drawing.Size(90, 24)
        Me.Button_Save_ODF.TabIndex = 2
        Me.Button_Save_ODF.Text = "SAVE ODF"
        '
        'ButtonSaveCOD
        '
        Me.ButtonSaveCOD.Location = New System.Drawing.Point(372, 3)
        Me.ButtonSaveCOD.Name = "ButtonSaveCOD"
        Me.ButtonSaveCOD.Size = New System.Drawing.Size(160, 24)
        Me.ButtonSaveCOD.TabIndex = 3
        Me.ButtonSaveCOD.Text = "SAVE ORGAN SETTINGS"
        Me.ButtonSaveCOD.Visible = False
        '
        'ButtonFastControl
        '
        Me.ButtonFastControl.Location = New System.Drawing.Point(538, 3)
        Me.ButtonFastControl.Name = "ButtonFastControl"
        Me.ButtonFastControl.Size = New System.Drawing.Size(110, 24)
        Me.ButtonFastControl.TabIndex = 4
        Me.ButtonFastControl.Text = "FAST CONTROL"
        '
        'ButtonDebug
        '
        Me.ButtonDebug.Location = New System.Drawing.Point(654, 3)
        Me.ButtonDebug.Name = "ButtonDebug"
        Me.ButtonDebug.Size = New System.Drawing.Size(70, 24)
        Me.ButtonDebug.TabIndex = 5
        Me.ButtonDebug.Text = "DEBUG"
        '
        'ButtonInfos
        '
        Me.ButtonInfos.Location = New System.Drawing.Point(730, 3)
        Me.ButtonInfos.Name = "ButtonInfos"
        Me.ButtonInfos.Size = New System.Drawing.Size(70, 24)
        Me.ButtonInfos.TabIndex = 6
        Me.ButtonInfos.Text = "INFOS"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(810, 5)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(416, 20)
        Me.ProgressBar.TabIndex = 7
        Me.ProgressBar.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.RadioButtonPedal)
        Me.Panel2.Controls.Add(Me.RadioButtonGreat)
        Me.Panel2.Controls.Add(Me.RadioButtonSwell)
        Me.Panel2.Controls.Add(Me.RadioButtonPositive)
        Me.Panel2.Controls.Add(Me.RadioButtonChoir)
        Me.Panel2.Location = New System.Drawing.Point(4, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, 28)
        Me.Panel2.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Stops of the manual:"
        '
        'RadioButtonPedal
        '
        Me.RadioButtonPedal.Location = New System.Drawing.Point(150, 3)
        Me.RadioButtonPedal.Name = "RadioButtonPedal"
        Me.RadioButtonPedal.Size = New System.Drawing.Size(84, 20)
        Me.RadioButtonPedal.TabIndex = 1
        Me.RadioButtonPedal.Text = "Pedal"
        '
        'RadioButtonGreat
        '
        Me.RadioButtonGreat.Location = New System.Drawing.Point(240, 3)
        Me.RadioButtonGreat.Name = "RadioButtonGreat"
        Me.RadioButtonGreat.Size = New System.Drawing.Size(84, 20)
        Me.RadioButtonGreat.TabIndex = 2
        Me.RadioButtonGreat.Text = "Great"
        '
        'RadioButtonSwell
        '
        Me.RadioButtonSwell.Enabled = False
        Me.RadioButtonSwell.Location = New System.Drawing.Point(330, 3)
        Me.RadioButtonSwell.Name = "RadioButtonSwell"
        Me.RadioButtonSwell.Size = New System.Drawing.Size(84, 20)
        Me.RadioButtonSwell.TabIndex = 3
        Me.RadioButtonSwell.Text = "Swell"
        '
        'RadioButtonPositive
        '
        Me.RadioButtonPositive.Enabled = False
        Me.RadioButtonPositive.Location = New System.Drawing.Point(420, 3)
        Me.RadioButtonPositive.Name = "RadioButtonPositive"
        Me.RadioButtonPositive.Size = New System.Drawing.Size(84, 20)
        Me.RadioButtonPositive.TabIndex = 4
        Me.RadioButtonPositive.Text = "Positive"
        '
        'RadioButtonChoir
        '
        Me.RadioButtonChoir.Enabled = False
        Me.RadioButtonChoir.Location = New System.Drawing.Point(510, 3)
        Me.RadioButtonChoir.Name = "RadioButtonChoir"
        Me.RadioButtonChoir.Size = New System.Drawing.Size(84, 20)
        Me.RadioButtonChoir.TabIndex = 5
        Me.RadioButtonChoir.Text = "Choir"
        '
        'PanelRank
        '
        Me.PanelRank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRank.Controls.Add(Me.cb01)
        Me.PanelRank.Controls.Add(Me.cb02)
        Me.PanelRank.Controls.Add(Me.cb03)
        Me.PanelRank.Controls.Add(Me.cb04)
        Me.PanelRank.Controls.Add(Me.cb05)
        Me.PanelRank.Controls.Add(Me.cb06)
        Me.PanelRank.Controls.Add(Me.cb07)
        Me.PanelRank.Controls.Add(Me.cb08)
        Me.PanelRank.Controls.Add(Me.cb09)
        Me.PanelRank.Controls.Add(Me.cb10)
        Me.PanelRank.Controls.Add(Me.cb11)
        Me.PanelRank.Controls.Add(Me.cb12)
        Me.PanelRank.Controls.Add(Me.cb13)
        Me.PanelRank.Controls.Add(Me.cb14)
        Me.PanelRank.Controls.Add(Me.cb15)
        Me.PanelRank.Controls.Add(Me.cb16)
        Me.PanelRank.Controls.Add(Me.cb17)
        Me.PanelRank.Controls.Add(Me.cb18)
        Me.PanelRank.Controls.Add(Me.cb19)
        Me.PanelRank.Controls.Add(Me.cb20)
        Me.PanelRank.Controls.Add(Me.cb21)
        Me.PanelRank.Controls.Add(Me.cb22)
        Me.PanelRank.Controls.Add(Me.cb23)
        Me.PanelRank.Controls.Add(Me.cb24)
        Me.PanelRank.Controls.Add(Me.cb25)
        Me.PanelRank.Controls.Add(Me.cb26)
        Me.PanelRank.Controls.Add(Me.cb27)
        Me.PanelRank.Controls.Add(Me.cb28)
        Me.PanelRank.Controls.Add(Me.cb29)
        Me.PanelRank.Controls.Add(Me.cb30)
        Me.PanelRank.Controls.Add(Me.cb31)
        Me.PanelRank.Controls.Add(Me.cb32)
        Me.PanelRank.Controls.Add(Me.cb33)
        Me.PanelRank.Controls.Add(Me.cb34)
        Me.PanelRank.Controls.Add(Me.cb35)
        Me.PanelRank.Controls.Add(Me.cb36)
        Me.PanelRank.Controls.Add(Me.cb37)
        Me.PanelRank.Controls.Add(Me.cb38)
        Me.PanelRank.Controls.Add(Me.cb39)
        Me.PanelRank.Controls.Add(Me.cb40)
        Me.PanelRank.Controls.Add(Me.cb41)
        Me.PanelRank.Controls.Add(Me.cb42)
        Me.PanelRank.Controls.Add(Me.cb43)
        Me.PanelRank.Controls.Add(Me.cb44)
        Me.PanelRank.Controls.Add(Me.cb45)
        Me.PanelRank.Controls.Add(Me.cb46)
        Me.PanelRank.Controls.Add(Me.cb47)
        Me.PanelRank.Controls.Add(Me.cb48)
        Me.PanelRank.Controls.Add(Me.CB49)
        Me.PanelRank.Controls.Add(Me.CB50)
        Me.PanelRank.Controls.Add(Me.CB51)
        Me.PanelRank.Controls.Add(Me.CB52)
        Me.PanelRank.Controls.Add(Me.CB53)
        Me.PanelRank.Controls.Add(Me.CB54)
        Me.PanelRank.Controls.Add(Me.CB55)
        Me.PanelRank.Controls.Add(Me.cb56)
        Me.PanelRank.Controls.Add(Me.CB57)
        Me.PanelRank.Controls.Add(Me.CB58)
        Me.PanelRank.Controls.Add(Me.CB59)
        Me.PanelRank.Controls.Add(Me.CB60)
        Me.PanelRank.Controls.Add(Me.CB61)
        Me.PanelRank.Controls.Add(Me.CB62)
        Me.PanelRank.Controls.Add(Me.CB63)
        Me.PanelRank.Controls.Add(Me.CB64)
        Me.PanelRank.Controls.Add(Me.CB65)
        Me.PanelRank.Controls.Add(Me.CB66)
        Me.PanelRank.Controls.Add(Me.CB67)
        Me.PanelRank.Controls.Add(Me.CB68)
        Me.PanelRank.Controls.Add(Me.CB69)
        Me.PanelRank.Controls.Add(Me.CB70)
        Me.PanelRank.Controls.Add(Me.CB71)
        Me.PanelRank.Controls.Add(Me.CB72)
        Me.PanelRank.Controls.Add(Me.CB73)
        Me.PanelRank.Controls.Add(Me.CB74)
        Me.PanelRank.Controls.Add(Me.CB75)
        Me.PanelRank.Controls.Add(Me.CB76)
        Me.PanelRank.Controls.Add(Me.CB77)
        Me.PanelRank.Controls.Add(Me.CB78)
        Me.PanelRank.Controls.Add(Me.CB79)
        Me.PanelRank.Controls.Add(Me.CB80)
        Me.PanelRank.Controls.Add(Me.CB81)
        Me.PanelRank.Controls.Add(Me.CB82)
        Me.PanelRank.Controls.Add(Me.CB83)
        Me.PanelRank.Controls.Add(Me.CB84)
        Me.PanelRank.Controls.Add(Me.CB85)
        Me.PanelRank.Controls.Add(Me.CB86)
        Me.PanelRank.Controls.Add(Me.CB87)
        Me.PanelRank.Controls.Add(Me.CB88)
        Me.PanelRank.Controls.Add(Me.CB89)
        Me.PanelRank.Controls.Add(Me.CB90)
        Me.PanelRank.Location = New System.Drawing.Point(4, 130)
        Me.PanelRank.Name = "PanelRank"
        Me.PanelRank.Size = New System.Drawing.Size(780, 310)
        Me.PanelRank.TabIndex = 3
        '
        'cb01
        '
        Me.cb01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb01.Location = New System.Drawing.Point(4, 4)
        Me.cb01.Name = "cb01"
        Me.cb01.Size = New System.Drawing.Size(124, 18)
        Me.cb01.TabIndex = 0
        '
        'cb02
        '
        Me.cb02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb02.Location = New System.Drawing.Point(4, 24)
        Me.cb02.Name = "cb02"
        Me.cb02.Size = New System.Drawing.Size(124, 18)
        Me.cb02.TabIndex = 1
        '
        'cb03
        '
        Me.cb03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb03.Location = New System.Drawing.Point(4, 44)
        Me.cb03.Name = "cb03"
        Me.cb03.Size = New System.Drawing.Size(124, 18)
        Me.cb03.TabIndex = 2
        '
        'cb04
        '
        Me.cb04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb04.Location = New System.Drawing.Point(4, 64)
        Me.cb04.Name = "cb04"
        Me.cb04.Size = New System.Drawing.Size(124, 18)
        Me.cb04.TabIndex = 3
        '
        'cb05
        '
        Me.cb05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb05.Location = New System.Drawing.Point(4, 84)
        Me.cb05.Name = "cb05"
        Me.cb05.Size = New System.Drawing.Size(124, 18)
        Me.cb05.TabIndex = 4
        '
        'cb06
        '
        Me.cb06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb06.Location = New System.Drawing.Point(4, 104)
        Me.cb06.Name = "cb06"
        Me.cb06.Size = New System.Drawing.Size(124, 18)
        Me.cb06.TabIndex = 5
        '
        'cb07
        '
        Me.cb07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb07.Location = New System.Drawing.Point(4, 124)
        Me.cb07.Name = "cb07"
        Me.cb07.Size = New System.Drawing.Size(124, 18)
        Me.cb07.TabIndex = 6
        '
        'cb08
        '
        Me.cb08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb08.Location = New System.Drawing.Point(4, 144)
        Me.cb08.Name = "cb08"
        Me.cb08.Size = New System.Drawing.Size(124, 18)
        Me.cb08.TabIndex = 7
        '
        'cb09
        '
        Me.cb09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb09.Location = New System.Drawing.Point(4, 164)
        Me.cb09.Name = "cb09"
        Me.cb09.Size = New System.Drawing.Size(124, 18)
        Me.cb09.TabIndex = 8
        '
        'cb10
        '
        Me.cb10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb10.Location = New System.Drawing.Point(4, 184)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(124, 18)
        Me.cb10.TabIndex = 9
        '
        'cb11
        '
        Me.cb11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb11.Location = New System.Drawing.Point(4, 204)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(124, 18)
        Me.cb11.TabIndex = 10
        '
        'cb12
        '
        Me.cb12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb12.Location = New System.Drawing.Point(4, 224)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(124, 18)
        Me.cb12.TabIndex = 11
        '
        'cb13
        '
        Me.cb13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb13.Location = New System.Drawing.Point(4, 244)
        Me.cb13.Name = "cb13"
        Me.cb13.Size = New System.Drawing.Size(124, 18)
        Me.cb13.TabIndex = 12
        '
        'cb14
        '
        Me.cb14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb14.Location = New System.Drawing.Point(4, 264)
        Me.cb14.Name = "cb14"
        Me.cb14.Size = New System.Drawing.Size(124, 18)
        Me.cb14.TabIndex = 13
        '
        'cb15
        '
        Me.cb15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb15.Location = New System.Drawing.Point(4, 284)
        Me.cb15.Name = "cb15"
        Me.cb15.Size = New System.Drawing.Size(124, 18)
        Me.cb15.TabIndex = 14
        '
        'cb16
        '
        Me.cb16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb16.Location = New System.Drawing.Point(132, 4)
        Me.cb16.Name = "cb16"
        Me.cb16.Size = New System.Drawing.Size(124, 18)
        Me.cb16.TabIndex = 15
        '
        'cb17
        '
        Me.cb17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb17.Location = New System.Drawing.Point(132, 24)
        Me.cb17.Name = "cb17"
        Me.cb17.Size = New System.Drawing.Size(124, 18)
        Me.cb17.TabIndex = 16
        '
        'cb18
        '
        Me.cb18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb18.Location = New System.Drawing.Point(132, 44)
        Me.cb18.Name = "cb18"
        Me.cb18.Size = New System.Drawing.Size(124, 18)
        Me.cb18.TabIndex = 17
        '
        'cb19
        '
        Me.cb19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb19.Location = New System.Drawing.Point(132, 64)
        Me.cb19.Name = "cb19"
        Me.cb19.Size = New System.Drawing.Size(124, 18)
        Me.cb19.TabIndex = 18
        '
        'cb20
        '
        Me.cb20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb20.Location = New System.Drawing.Point(132, 84)
        Me.cb20.Name = "cb20"
        Me.cb20.Size = New System.Drawing.Size(124, 18)
        Me.cb20.TabIndex = 19
        '
        'cb21
        '
        Me.cb21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb21.Location = New System.Drawing.Point(132, 104)
        Me.cb21.Name = "cb21"
        Me.cb21.Size = New System.Drawing.Size(124, 18)
        Me.cb21.TabIndex = 20
        '
        'cb22
        '
        Me.cb22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb22.Location = New System.Drawing.Point(132, 124)
        Me.cb22.Name = "cb22"
        Me.cb22.Size = New System.Drawing.Size(124, 18)
        Me.cb22.TabIndex = 21
        '
        'cb23
        '
        Me.cb23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb23.Location = New System.Drawing.Point(132, 144)
        Me.cb23.Name = "cb23"
        Me.cb23.Size = New System.Drawing.Size(124, 18)
        Me.cb23.TabIndex = 22
        '
        'cb24
        '
        Me.cb24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb24.Location = New System.Drawing.Point(132, 164)
        Me.cb24.Name = "cb24"
        Me.cb24.Size = New System.Drawing.Size(124, 18)
        Me.cb24.TabIndex = 23
        '
        'cb25
        '
        Me.cb25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb25.Location = New System.Drawing.Point(132, 184)
        Me.cb25.Name = "cb25"
        Me.cb25.Size = New System.Drawing.Size(124, 18)
        Me.cb25.TabIndex = 24
        '
        'cb26
        '
        Me.cb26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb26.Location = New System.Drawing.Point(132, 204)
        Me.cb26.Name = "cb26"
        Me.cb26.Size = New System.Drawing.Size(124, 18)
        Me.cb26.TabIndex = 25
        '
        'cb27
        '
        Me.cb27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb27.Location = New System.Drawing.Point(132, 224)
        Me.cb27.Name = "cb27"
        Me.cb27.Size = New System.Drawing.Size(124, 18)
        Me.cb27.TabIndex = 26
        '
        'cb28
        '
        Me.cb28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb28.Location = New System.Drawing.Point(132, 244)
        Me.cb28.Name = "cb28"
        Me.cb28.Size = New System.Drawing.Size(124, 18)
        Me.cb28.TabIndex = 27
        '
        'cb29
        '
        Me.cb29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb29.Location = New System.Drawing.Point(132, 264)
        Me.cb29.Name = "cb29"
        Me.cb29.Size = New System.Drawing.Size(124, 18)
        Me.cb29.TabIndex = 28
        '
        'cb30
        '
        Me.cb30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb30.Location = New System.Drawing.Point(132, 284)
        Me.cb30.Name = "cb30"
        Me.cb30.Size = New System.Drawing.Size(124, 18)
        Me.cb30.TabIndex = 29
        '
        'cb31
        '
        Me.cb31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb31.Location = New System.Drawing.Point(260, 4)
        Me.cb31.Name = "cb31"
        Me.cb31.Size = New System.Drawing.Size(124, 18)
        Me.cb31.TabIndex = 30
        '
        'cb32
        '
        Me.cb32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb32.Location = New System.Drawing.Point(260, 24)
        Me.cb32.Name = "cb32"
        Me.cb32.Size = New System.Drawing.Size(124, 18)
        Me.cb32.TabIndex = 31
        '
        'cb33
        '
        Me.cb33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb33.Location = New System.Drawing.Point(260, 44)
        Me.cb33.Name = "cb33"
        Me.cb33.Size = New System.Drawing.Size(124, 18)
        Me.cb33.TabIndex = 32
        '
        'cb34
        '
        Me.cb34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb34.Location = New System.Drawing.Point(260, 64)
        Me.cb34.Name = "cb34"
        Me.cb34.Size = New System.Drawing.Size(124, 18)
        Me.cb34.TabIndex = 33
        '
        'cb35
        '
        Me.cb35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb35.Location = New System.Drawing.Point(260, 84)
        Me.cb35.Name = "cb35"
        Me.cb35.Size = New System.Drawing.Size(124, 18)
        Me.cb35.TabIndex = 34
        '
        'cb36
        '
        Me.cb36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb36.Location = New System.Drawing.Point(260, 104)
        Me.cb36.Name = "cb36"
        Me.cb36.Size = New System.Drawing.Size(124, 18)
        Me.cb36.TabIndex = 35
        '
        'cb37
        '
        Me.cb37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb37.Location = New System.Drawing.Point(260, 124)
        Me.cb37.Name = "cb37"
        Me.cb37.Size = New System.Drawing.Size(124, 18)
        Me.cb37.TabIndex = 36
        '
        'cb38
        '
        Me.cb38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb38.Location = New System.Drawing.Point(260, 144)
        Me.cb38.Name = "cb38"
        Me.cb38.Size = New System.Drawing.Size(124, 18)
        Me.cb38.TabIndex = 37
        '
        'cb39
        '
        Me.cb39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb39.Location = New System.Drawing.Point(260, 164)
        Me.cb39.Name = "cb39"
        Me.cb39.Size = New System.Drawing.Size(124, 18)
        Me.cb39.TabIndex = 38
        '
        'cb40
        '
        Me.cb40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb40.Location = New System.Drawing.Point(260, 184)
        Me.cb40.Name = "cb40"
        Me.cb40.Size = New System.Drawing.Size(124, 18)
        Me.cb40.TabIndex = 39
        '
        'cb41
        '
        Me.cb41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb41.Location = New System.Drawing.Point(260, 204)
        Me.cb41.Name = "cb41"
        Me.cb41.Size = New System.Drawing.Size(124, 18)
        Me.cb41.TabIndex = 40
        '
        'cb42
        '
        Me.cb42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb42.Location = New System.Drawing.Point(260, 224)
        Me.cb42.Name = "cb42"
        Me.cb42.Size = New System.Drawing.Size(124, 18)
        Me.cb42.TabIndex = 41
        '
        'cb43
        '
        Me.cb43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb43.Location = New System.Drawing.Point(260, 244)
        Me.cb43.Name = "cb43"
        Me.cb43.Size = New System.Drawing.Size(124, 18)
        Me.cb43.TabIndex = 42
        '
        'cb44
        '
        Me.cb44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb44.Location = New System.Drawing.Point(260, 264)
        Me.cb44.Name = "cb44"
        Me.cb44.Size = New System.Drawing.Size(124, 18)
        Me.cb44.TabIndex = 43
        '
        'cb45
        '
        Me.cb45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb45.Location = New System.Drawing.Point(260, 284)
        Me.cb45.Name = "cb45"
        Me.cb45.Size = New System.Drawing.Size(124, 18)
        Me.cb45.TabIndex = 44
        '
        'cb46
        '
        Me.cb46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb46.Location = New System.Drawing.Point(388, 4)
        Me.cb46.Name = "cb46"
        Me.cb46.Size = New System.Drawing.Size(124, 18)
        Me.cb46.TabIndex = 45
        '
        'cb47
        '
        Me.cb47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb47.Location = New System.Drawing.Point(388, 24)
        Me.cb47.Name = "cb47"
        Me.cb47.Size = New System.Drawing.Size(124, 18)
        Me.cb47.TabIndex = 46
        '
        'cb48
        '
        Me.cb48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb48.Location = New System.Drawing.Point(388, 44)
        Me.cb48.Name = "cb48"
        Me.cb48.Size = New System.Drawing.Size(124, 18)
        Me.cb48.TabIndex = 47
        '
        'CB49
        '
        Me.CB49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB49.Location = New System.Drawing.Point(388, 64)
        Me.CB49.Name = "CB49"
        Me.CB49.Size = New System.Drawing.Size(124, 18)
        Me.CB49.TabIndex = 48
        '
        'CB50
        '
        Me.CB50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB50.Location = New System.Drawing.Point(388, 84)
        Me.CB50.Name = "CB50"
        Me.CB50.Size = New System.Drawing.Size(124, 18)
        Me.CB50.TabIndex = 49
        '
        'CB51
        '
        Me.CB51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB51.Location = New System.Drawing.Point(388, 104)
        Me.CB51.Name = "CB51"
        Me.CB51.Size = New System.Drawing.Size(124, 18)
        Me.CB51.TabIndex = 50
        '
        'CB52
        '
        Me.CB52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB52.Location = New System.Drawing.Point(388, 124)
        Me.CB52.Name = "CB52"
        Me.CB52.Size = New System.Drawing.Size(124, 18)
        Me.CB52.TabIndex = 51
        '
        'CB53
        '
        Me.CB53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB53.Location = New System.Drawing.Point(388, 144)
        Me.CB53.Name = "CB53"
        Me.CB53.Size = New System.Drawing.Size(124, 18)
        Me.CB53.TabIndex = 52
        '
        'CB54
        '
        Me.CB54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB54.Location = New System.Drawing.Point(388, 164)
        Me.CB54.Name = "CB54"
        Me.CB54.Size = New System.Drawing.Size(124, 18)
        Me.CB54.TabIndex = 53
        '
        'CB55
        '
        Me.CB55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB55.Location = New System.Drawing.Point(388, 184)
        Me.CB55.Name = "CB55"
        Me.CB55.Size = New System.Drawing.Size(124, 18)
        Me.CB55.TabIndex = 54
        '
        'cb56
        '
        Me.cb56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cb56.Location = New System.Drawing.Point(388, 204)
        Me.cb56.Name = "cb56"
        Me.cb56.Size = New System.Drawing.Size(124, 18)
        Me.cb56.TabIndex = 55
        '
        'CB57
        '
        Me.CB57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB57.Location = New System.Drawing.Point(388, 224)
        Me.CB57.Name = "CB57"
        Me.CB57.Size = New System.Drawing.Size(124, 18)
        Me.CB57.TabIndex = 56
        '
        'CB58
        '
        Me.CB58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB58.Location = New System.Drawing.Point(388, 244)
        Me.CB58.Name = "CB58"
        Me.CB58.Size = New System.Drawing.Size(124, 18)
        Me.CB58.TabIndex = 57
        '
        'CB59
        '
        Me.CB59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB59.Location = New System.Drawing.Point(388, 264)
        Me.CB59.Name = "CB59"
        Me.CB59.Size = New System.Drawing.Size(124, 18)
        Me.CB59.TabIndex = 58
        '
        'CB60
        '
        Me.CB60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB60.Location = New System.Drawing.Point(388, 284)
        Me.CB60.Name = "CB60"
        Me.CB60.Size = New System.Drawing.Size(124, 18)
        Me.CB60.TabIndex = 59
        '
        'CB61
        '
        Me.CB61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB61.Location = New System.Drawing.Point(516, 4)
        Me.CB61.Name = "CB61"
        Me.CB61.Size = New System.Drawing.Size(124, 18)
        Me.CB61.TabIndex = 60
        '
        'CB62
        '
        Me.CB62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB62.Location = New System.Drawing.Point(516, 24)
        Me.CB62.Name = "CB62"
        Me.CB62.Size = New System.Drawing.Size(124, 18)
        Me.CB62.TabIndex = 61
        '
        'CB63
        '
        Me.CB63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB63.Location = New System.Drawing.Point(516, 44)
        Me.CB63.Name = "CB63"
        Me.CB63.Size = New System.Drawing.Size(124, 18)
        Me.CB63.TabIndex = 62
        '
        'CB64
        '
        Me.CB64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB64.Location = New System.Drawing.Point(516, 64)
        Me.CB64.Name = "CB64"
        Me.CB64.Size = New System.Drawing.Size(124, 18)
        Me.CB64.TabIndex = 63
        '
        'CB65
        '
        Me.CB65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB65.Location = New System.Drawing.Point(516, 84)
        Me.CB65.Name = "CB65"
        Me.CB65.Size = New System.Drawing.Size(124, 18)
        Me.CB65.TabIndex = 64
        '
        'CB66
        '
        Me.CB66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB66.Location = New System.Drawing.Point(516, 104)
        Me.CB66.Name = "CB66"
        Me.CB66.Size = New System.Drawing.Size(124, 18)
        Me.CB66.TabIndex = 65
        '
        'CB67
        '
        Me.CB67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB67.Location = New System.Drawing.Point(516, 124)
        Me.CB67.Name = "CB67"
        Me.CB67.Size = New System.Drawing.Size(124, 18)
        Me.CB67.TabIndex = 66
        '
        'CB68
        '
        Me.CB68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB68.Location = New System.Drawing.Point(516, 144)
        Me.CB68.Name = "CB68"
        Me.CB68.Size = New System.Drawing.Size(124, 18)
        Me.CB68.TabIndex = 67
        '
        'CB69
        '
        Me.CB69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB69.Location = New System.Drawing.Point(516, 164)
        Me.CB69.Name = "CB69"
        Me.CB69.Size = New System.Drawing.Size(124, 18)
        Me.CB69.TabIndex = 68
        '
        'CB70
        '
        Me.CB70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB70.Location = New System.Drawing.Point(516, 184)
        Me.CB70.Name = "CB70"
        Me.CB70.Size = New System.Drawing.Size(124, 18)
        Me.CB70.TabIndex = 69
        '
        'CB71
        '
        Me.CB71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB71.Location = New System.Drawing.Point(516, 204)
        Me.CB71.Name = "CB71"
        Me.CB71.Size = New System.Drawing.Size(124, 18)
        Me.CB71.TabIndex = 70
        '
        'CB72
        '
        Me.CB72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB72.Location = New System.Drawing.Point(516, 224)
        Me.CB72.Name = "CB72"
        Me.CB72.Size = New System.Drawing.Size(124, 18)
        Me.CB72.TabIndex = 71
        '
        'CB73
        '
        Me.CB73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB73.Location = New System.Drawing.Point(516, 244)
        Me.CB73.Name = "CB73"
        Me.CB73.Size = New System.Drawing.Size(124, 18)
        Me.CB73.TabIndex = 72
        '
        'CB74
        '
        Me.CB74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB74.Location = New System.Drawing.Point(516, 264)
        Me.CB74.Name = "CB74"
        Me.CB74.Size = New System.Drawing.Size(124, 18)
        Me.CB74.TabIndex = 73
        '
        'CB75
        '
        Me.CB75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB75.Location = New System.Drawing.Point(516, 284)
        Me.CB75.Name = "CB75"
        Me.CB75.Size = New System.Drawing.Size(124, 18)
        Me.CB75.TabIndex = 74
        '
        'CB76
        '
        Me.CB76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB76.Location = New System.Drawing.Point(644, 4)
        Me.CB76.Name = "CB76"
        Me.CB76.Size = New System.Drawing.Size(124, 18)
        Me.CB76.TabIndex = 75
        '
        'CB77
        '
        Me.CB77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB77.Location = New System.Drawing.Point(644, 24)
        Me.CB77.Name = "CB77"
        Me.CB77.Size = New System.Drawing.Size(124, 18)
        Me.CB77.TabIndex = 76
        '
        'CB78
        '
        Me.CB78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB78.Location = New System.Drawing.Point(644, 44)
        Me.CB78.Name = "CB78"
        Me.CB78.Size = New System.Drawing.Size(124, 18)
        Me.CB78.TabIndex = 77
        '
        'CB79
        '
        Me.CB79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB79.Location = New System.Drawing.Point(644, 64)
        Me.CB79.Name = "CB79"
        Me.CB79.Size = New System.Drawing.Size(124, 18)
        Me.CB79.TabIndex = 78
        '
        'CB80
        '
        Me.CB80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB80.Location = New System.Drawing.Point(644, 84)
        Me.CB80.Name = "CB80"
        Me.CB80.Size = New System.Drawing.Size(124, 18)
        Me.CB80.TabIndex = 79
        '
        'CB81
        '
        Me.CB81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB81.Location = New System.Drawing.Point(644, 104)
        Me.CB81.Name = "CB81"
        Me.CB81.Size = New System.Drawing.Size(124, 18)
        Me.CB81.TabIndex = 80
        '
        'CB82
        '
        Me.CB82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB82.Location = New System.Drawing.Point(644, 124)
        Me.CB82.Name = "CB82"
        Me.CB82.Size = New System.Drawing.Size(124, 18)
        Me.CB82.TabIndex = 81
        '
        'CB83
        '
        Me.CB83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB83.Location = New System.Drawing.Point(644, 144)
        Me.CB83.Name = "CB83"
        Me.CB83.Size = New System.Drawing.Size(124, 18)
        Me.CB83.TabIndex = 82
        '
        'CB84
        '
        Me.CB84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB84.Location = New System.Drawing.Point(644, 164)
        Me.CB84.Name = "CB84"
        Me.CB84.Size = New System.Drawing.Size(124, 18)
        Me.CB84.TabIndex = 83
        '
        'CB85
        '
        Me.CB85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB85.Location = New System.Drawing.Point(644, 184)
        Me.CB85.Name = "CB85"
        Me.CB85.Size = New System.Drawing.Size(124, 18)
        Me.CB85.TabIndex = 84
        '
        'CB86
        '
        Me.CB86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB86.Location = New System.Drawing.Point(644, 204)
        Me.CB86.Name = "CB86"
        Me.CB86.Size = New System.Drawing.Size(124, 18)
        Me.CB86.TabIndex = 85
        '
        'CB87
        '
        Me.CB87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB87.Location = New System.Drawing.Point(644, 224)
        Me.CB87.Name = "CB87"
        Me.CB87.Size = New System.Drawing.Size(124, 18)
        Me.CB87.TabIndex = 86
        '
        'CB88
        '
        Me.CB88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB88.Location = New System.Drawing.Point(644, 244)
        Me.CB88.Name = "CB88"
        Me.CB88.Size = New System.Drawing.Size(124, 18)
        Me.CB88.TabIndex = 87
        '
        'CB89
        '
        Me.CB89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB89.Location = New System.Drawing.Point(644, 264)
        Me.CB89.Name = "CB89"
        Me.CB89.Size = New System.Drawing.Size(124, 18)
        Me.CB89.TabIndex = 88
        '
        'CB90
        '
        Me.CB90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CB90.Location = New System.Drawing.Point(644, 284)
        Me.CB90.Name = "CB90"
        Me.CB90.Size = New System.Drawing.Size(124, 18)
        Me.CB90.TabIndex = 89
        '
        'PanelCouplers
        '
        Me.PanelCouplers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCouplers.Controls.Add(Me.Label8)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler01)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler02)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler03)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler04)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler05)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler06)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler07)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler08)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler09)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler10)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler11)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler12)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler13)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler14)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler15)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler16)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler17)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler18)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler19)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler20)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler21)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler22)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler23)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler24)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler25)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler26)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler27)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler28)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler29)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler30)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler31)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler32)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler33)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler34)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler35)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler36)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler37)
        Me.PanelCouplers.Controls.Add(Me.CheckBoxCoupler38)
        Me.PanelCouplers.Location = New System.Drawing.Point(4, 444)
        Me.PanelCouplers.Name = "PanelCouplers"
        Me.PanelCouplers.Size = New System.Drawing.Size(780, 158)
        Me.PanelCouplers.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Couplers"
        '
        'CheckBoxCoupler01
        '
        Me.CheckBoxCoupler01.Enabled = False
        Me.CheckBoxCoupler01.Location = New System.Drawing.Point(4, 20)
        Me.CheckBoxCoupler01.Name = "CheckBoxCoupler01"
        Me.CheckBoxCoupler01.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler01.TabIndex = 1
        Me.CheckBoxCoupler01.Text = "Ped. 16"
        '
        'CheckBoxCoupler02
        '
        Me.CheckBoxCoupler02.Enabled = False
        Me.CheckBoxCoupler02.Location = New System.Drawing.Point(132, 20)
        Me.CheckBoxCoupler02.Name = "CheckBoxCoupler02"
        Me.CheckBoxCoupler02.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler02.TabIndex = 2
        Me.CheckBoxCoupler02.Text = "Ped. U.O"
        '
        'CheckBoxCoupler03
        '
        Me.CheckBoxCoupler03.Enabled = False
        Me.CheckBoxCoupler03.Location = New System.Drawing.Point(260, 20)
        Me.CheckBoxCoupler03.Name = "CheckBoxCoupler03"
        Me.CheckBoxCoupler03.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler03.TabIndex = 3
        Me.CheckBoxCoupler03.Text = "Ped. 4"
        '
        'CheckBoxCoupler04
        '
        Me.CheckBoxCoupler04.Enabled = False
        Me.CheckBoxCoupler04.Location = New System.Drawing.Point(388, 20)
        Me.CheckBoxCoupler04.Name = "CheckBoxCoupler04"
        Me.CheckBoxCoupler04.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler04.TabIndex = 4
        Me.CheckBoxCoupler04.Text = "Grt. 16"
        '
        'CheckBoxCoupler05
        '
        Me.CheckBoxCoupler05.Enabled = False
        Me.CheckBoxCoupler05.Location = New System.Drawing.Point(516, 20)
        Me.CheckBoxCoupler05.Name = "CheckBoxCoupler05"
        Me.CheckBoxCoupler05.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler05.TabIndex = 5
        Me.CheckBoxCoupler05.Text = "Grt. U.O"
        '
        'CheckBoxCoupler06
        '
        Me.CheckBoxCoupler06.Enabled = False
        Me.CheckBoxCoupler06.Location = New System.Drawing.Point(644, 20)
        Me.CheckBoxCoupler06.Name = "CheckBoxCoupler06"
        Me.CheckBoxCoupler06.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler06.TabIndex = 6
        Me.CheckBoxCoupler06.Text = "Grt. 4"
        '
        'CheckBoxCoupler07
        '
        Me.CheckBoxCoupler07.Enabled = False
        Me.CheckBoxCoupler07.Location = New System.Drawing.Point(4, 39)
        Me.CheckBoxCoupler07.Name = "CheckBoxCoupler07"
        Me.CheckBoxCoupler07.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler07.TabIndex = 7
        Me.CheckBoxCoupler07.Text = "Grt. Ped.16"
        '
        'CheckBoxCoupler08
        '
        Me.CheckBoxCoupler08.Enabled = False
        Me.CheckBoxCoupler08.Location = New System.Drawing.Point(132, 39)
        Me.CheckBoxCoupler08.Name = "CheckBoxCoupler08"
        Me.CheckBoxCoupler08.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler08.TabIndex = 8
        Me.CheckBoxCoupler08.Text = "Grt. Ped.8"
        '
        'CheckBoxCoupler09
        '
        Me.CheckBoxCoupler09.Enabled = False
        Me.CheckBoxCoupler09.Location = New System.Drawing.Point(260, 39)
        Me.CheckBoxCoupler09.Name = "CheckBoxCoupler09"
        Me.CheckBoxCoupler09.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler09.TabIndex = 9
        Me.CheckBoxCoupler09.Text = "Grt. Ped.4"
        '
        'CheckBoxCoupler10
        '
        Me.CheckBoxCoupler10.Enabled = False
        Me.CheckBoxCoupler10.Location = New System.Drawing.Point(388, 39)
        Me.CheckBoxCoupler10.Name = "CheckBoxCoupler10"
        Me.CheckBoxCoupler10.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler10.TabIndex = 10
        Me.CheckBoxCoupler10.Text = "Sw. 16"
        '
        'CheckBoxCoupler11
        '
        Me.CheckBoxCoupler11.Enabled = False
        Me.CheckBoxCoupler11.Location = New System.Drawing.Point(516, 39)
        Me.CheckBoxCoupler11.Name = "CheckBoxCoupler11"
        Me.CheckBoxCoupler11.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler11.TabIndex = 11
        Me.CheckBoxCoupler11.Text = "Sw. U.O"
        '
        'CheckBoxCoupler12
        '
        Me.CheckBoxCoupler12.Enabled = False
        Me.CheckBoxCoupler12.Location = New System.Drawing.Point(644, 39)
        Me.CheckBoxCoupler12.Name = "CheckBoxCoupler12"
        Me.CheckBoxCoupler12.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler12.TabIndex = 12
        Me.CheckBoxCoupler12.Text = "Sw. 4"
        '
        'CheckBoxCoupler13
        '
        Me.CheckBoxCoupler13.Enabled = False
        Me.CheckBoxCoupler13.Location = New System.Drawing.Point(4, 58)
        Me.CheckBoxCoupler13.Name = "CheckBoxCoupler13"
        Me.CheckBoxCoupler13.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler13.TabIndex = 13
        Me.CheckBoxCoupler13.Text = "Sw. Ped.16"
        '
        'CheckBoxCoupler14
        '
        Me.CheckBoxCoupler14.Enabled = False
        Me.CheckBoxCoupler14.Location = New System.Drawing.Point(132, 58)
        Me.CheckBoxCoupler14.Name = "CheckBoxCoupler14"
        Me.CheckBoxCoupler14.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler14.TabIndex = 14
        Me.CheckBoxCoupler14.Text = "Sw. Ped.8"
        '
        'CheckBoxCoupler15
        '
        Me.CheckBoxCoupler15.Enabled = False
        Me.CheckBoxCoupler15.Location = New System.Drawing.Point(260, 58)
        Me.CheckBoxCoupler15.Name = "CheckBoxCoupler15"
        Me.CheckBoxCoupler15.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler15.TabIndex = 15
        Me.CheckBoxCoupler15.Text = "Sw. Ped.4"
        '
        'CheckBoxCoupler16
        '
        Me.CheckBoxCoupler16.Enabled = False
        Me.CheckBoxCoupler16.Location = New System.Drawing.Point(388, 58)
        Me.CheckBoxCoupler16.Name = "CheckBoxCoupler16"
        Me.CheckBoxCoupler16.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler16.TabIndex = 16
        Me.CheckBoxCoupler16.Text = "Sw. Grt.16"
        '
        'CheckBoxCoupler17
        '
        Me.CheckBoxCoupler17.Enabled = False
        Me.CheckBoxCoupler17.Location = New System.Drawing.Point(516, 58)
        Me.CheckBoxCoupler17.Name = "CheckBoxCoupler17"
        Me.CheckBoxCoupler17.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler17.TabIndex = 17
        Me.CheckBoxCoupler17.Text = "Sw. Grt.8"
        '
        'CheckBoxCoupler18
        '
        Me.CheckBoxCoupler18.Enabled = False
        Me.CheckBoxCoupler18.Location = New System.Drawing.Point(644, 58)
        Me.CheckBoxCoupler18.Name = "CheckBoxCoupler18"
        Me.CheckBoxCoupler18.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler18.TabIndex = 18
        Me.CheckBoxCoupler18.Text = "Sw. Grt.4"
        '
        'CheckBoxCoupler19
        '
        Me.CheckBoxCoupler19.Enabled = False
        Me.CheckBoxCoupler19.Location = New System.Drawing.Point(4, 77)
        Me.CheckBoxCoupler19.Name = "CheckBoxCoupler19"
        Me.CheckBoxCoupler19.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler19.TabIndex = 19
        Me.CheckBoxCoupler19.Text = "Pos. Grt.16"
        '
        'CheckBoxCoupler20
        '
        Me.CheckBoxCoupler20.Enabled = False
        Me.CheckBoxCoupler20.Location = New System.Drawing.Point(132, 77)
        Me.CheckBoxCoupler20.Name = "CheckBoxCoupler20"
        Me.CheckBoxCoupler20.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler20.TabIndex = 20
        Me.CheckBoxCoupler20.Text = "Pos. Grt.8"
        '
        'CheckBoxCoupler21
        '
        Me.CheckBoxCoupler21.Enabled = False
        Me.CheckBoxCoupler21.Location = New System.Drawing.Point(260, 77)
        Me.CheckBoxCoupler21.Name = "CheckBoxCoupler21"
        Me.CheckBoxCoupler21.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler21.TabIndex = 21
        Me.CheckBoxCoupler21.Text = "Pos. Grt.4"
        '
        'CheckBoxCoupler22
        '
        Me.CheckBoxCoupler22.Enabled = False
        Me.CheckBoxCoupler22.Location = New System.Drawing.Point(388, 77)
        Me.CheckBoxCoupler22.Name = "CheckBoxCoupler22"
        Me.CheckBoxCoupler22.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler22.TabIndex = 22
        Me.CheckBoxCoupler22.Text = "Ch. Grt.16"
        '
        'CheckBoxCoupler23
        '
        Me.CheckBoxCoupler23.Enabled = False
        Me.CheckBoxCoupler23.Location = New System.Drawing.Point(516, 77)
        Me.CheckBoxCoupler23.Name = "CheckBoxCoupler23"
        Me.CheckBoxCoupler23.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler23.TabIndex = 23
        Me.CheckBoxCoupler23.Text = "Ch. Grt.8"
        '
        'CheckBoxCoupler24
        '
        Me.CheckBoxCoupler24.Enabled = False
        Me.CheckBoxCoupler24.Location = New System.Drawing.Point(644, 77)
        Me.CheckBoxCoupler24.Name = "CheckBoxCoupler24"
        Me.CheckBoxCoupler24.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler24.TabIndex = 24
        Me.CheckBoxCoupler24.Text = "Ch. Grt.4"
        '
        'CheckBoxCoupler25
        '
        Me.CheckBoxCoupler25.Enabled = False
        Me.CheckBoxCoupler25.Location = New System.Drawing.Point(4, 96)
        Me.CheckBoxCoupler25.Name = "CheckBoxCoupler25"
        Me.CheckBoxCoupler25.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler25.TabIndex = 25
        Me.CheckBoxCoupler25.Text = "Pos. Ped.8"
        '
        'CheckBoxCoupler26
        '
        Me.CheckBoxCoupler26.Enabled = False
        Me.CheckBoxCoupler26.Location = New System.Drawing.Point(132, 96)
        Me.CheckBoxCoupler26.Name = "CheckBoxCoupler26"
        Me.CheckBoxCoupler26.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler26.TabIndex = 26
        Me.CheckBoxCoupler26.Text = "Pos. Swell"
        '
        'CheckBoxCoupler27
        '
        Me.CheckBoxCoupler27.Enabled = False
        Me.CheckBoxCoupler27.Location = New System.Drawing.Point(260, 96)
        Me.CheckBoxCoupler27.Name = "CheckBoxCoupler27"
        Me.CheckBoxCoupler27.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler27.TabIndex = 27
        Me.CheckBoxCoupler27.Text = "Pos. Pos.4"
        '
        'CheckBoxCoupler28
        '
        Me.CheckBoxCoupler28.Enabled = False
        Me.CheckBoxCoupler28.Location = New System.Drawing.Point(388, 96)
        Me.CheckBoxCoupler28.Name = "CheckBoxCoupler28"
        Me.CheckBoxCoupler28.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler28.TabIndex = 28
        Me.CheckBoxCoupler28.Text = "Ch. Pos.8"
        '
        'CheckBoxCoupler29
        '
        Me.CheckBoxCoupler29.Enabled = False
        Me.CheckBoxCoupler29.Location = New System.Drawing.Point(516, 96)
        Me.CheckBoxCoupler29.Name = "CheckBoxCoupler29"
        Me.CheckBoxCoupler29.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler29.TabIndex = 29
        Me.CheckBoxCoupler29.Text = "Ch. Ped.8"
        '
        'CheckBoxCoupler30
        '
        Me.CheckBoxCoupler30.Enabled = False
        Me.CheckBoxCoupler30.Location = New System.Drawing.Point(644, 96)
        Me.CheckBoxCoupler30.Name = "CheckBoxCoupler30"
        Me.CheckBoxCoupler30.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler30.TabIndex = 30
        Me.CheckBoxCoupler30.Text = "Ch. Swell.8"
        '
        'CheckBoxCoupler31
        '
        Me.CheckBoxCoupler31.Enabled = False
        Me.CheckBoxCoupler31.Location = New System.Drawing.Point(4, 115)
        Me.CheckBoxCoupler31.Name = "CheckBoxCoupler31"
        Me.CheckBoxCoupler31.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler31.TabIndex = 31
        Me.CheckBoxCoupler31.Text = "Sw. Pos.16"
        '
        'CheckBoxCoupler32
        '
        Me.CheckBoxCoupler32.Enabled = False
        Me.CheckBoxCoupler32.Location = New System.Drawing.Point(132, 115)
        Me.CheckBoxCoupler32.Name = "CheckBoxCoupler32"
        Me.CheckBoxCoupler32.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler32.TabIndex = 32
        Me.CheckBoxCoupler32.Text = "Swell Pos"
        '
        'CheckBoxCoupler33
        '
        Me.CheckBoxCoupler33.Enabled = False
        Me.CheckBoxCoupler33.Location = New System.Drawing.Point(260, 115)
        Me.CheckBoxCoupler33.Name = "CheckBoxCoupler33"
        Me.CheckBoxCoupler33.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler33.TabIndex = 33
        Me.CheckBoxCoupler33.Text = "Sw. Pos.4"
        '
        'CheckBoxCoupler34
        '
        Me.CheckBoxCoupler34.Enabled = False
        Me.CheckBoxCoupler34.Location = New System.Drawing.Point(388, 115)
        Me.CheckBoxCoupler34.Name = "CheckBoxCoupler34"
        Me.CheckBoxCoupler34.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler34.TabIndex = 34
        Me.CheckBoxCoupler34.Text = "Ped. Bass"
        '
        'CheckBoxCoupler35
        '
        Me.CheckBoxCoupler35.Enabled = False
        Me.CheckBoxCoupler35.Location = New System.Drawing.Point(516, 115)
        Me.CheckBoxCoupler35.Name = "CheckBoxCoupler35"
        Me.CheckBoxCoupler35.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler35.TabIndex = 35
        Me.CheckBoxCoupler35.Text = "Grt. Sw"
        '
        'CheckBoxCoupler36
        '
        Me.CheckBoxCoupler36.Enabled = False
        Me.CheckBoxCoupler36.Location = New System.Drawing.Point(644, 115)
        Me.CheckBoxCoupler36.Name = "CheckBoxCoupler36"
        Me.CheckBoxCoupler36.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler36.TabIndex = 36
        Me.CheckBoxCoupler36.Text = "Grt P. Bass"
        '
        'CheckBoxCoupler37
        '
        Me.CheckBoxCoupler37.Enabled = False
        Me.CheckBoxCoupler37.Location = New System.Drawing.Point(4, 134)
        Me.CheckBoxCoupler37.Name = "CheckBoxCoupler37"
        Me.CheckBoxCoupler37.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler37.TabIndex = 37
        Me.CheckBoxCoupler37.Text = "Sw. Choir"
        '
        'CheckBoxCoupler38
        '
        Me.CheckBoxCoupler38.Enabled = False
        Me.CheckBoxCoupler38.Location = New System.Drawing.Point(132, 134)
        Me.CheckBoxCoupler38.Name = "CheckBoxCoupler38"
        Me.CheckBoxCoupler38.Size = New System.Drawing.Size(124, 18)
        Me.CheckBoxCoupler38.TabIndex = 38
        Me.CheckBoxCoupler38.Text = "Sw. P. Bass"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd1)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd2)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd3)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd4)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd5)
        Me.Panel3.Controls.Add(Me.PictureBoxBkGrnd6)
        Me.Panel3.Location = New System.Drawing.Point(4, 606)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(330, 96)
        Me.Panel3.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Background"
        '
        'PictureBoxBkGrnd1
        '
        Me.PictureBoxBkGrnd1.BackColor = System.Drawing.Color.BurlyWood
        Me.PictureBoxBkGrnd1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd1.Location = New System.Drawing.Point(4, 24)
        Me.PictureBoxBkGrnd1.Name = "PictureBoxBkGrnd1"
        Me.PictureBoxBkGrnd1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd1.TabIndex = 1
        '
        'PictureBoxBkGrnd2
        '
        Me.PictureBoxBkGrnd2.BackColor = System.Drawing.Color.Peru
        Me.PictureBoxBkGrnd2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd2.Location = New System.Drawing.Point(58, 24)
        Me.PictureBoxBkGrnd2.Name = "PictureBoxBkGrnd2"
        Me.PictureBoxBkGrnd2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd2.TabIndex = 2
        '
        'PictureBoxBkGrnd3
        '
        Me.PictureBoxBkGrnd3.BackColor = System.Drawing.Color.Sienna
        Me.PictureBoxBkGrnd3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd3.Location = New System.Drawing.Point(112, 24)
        Me.PictureBoxBkGrnd3.Name = "PictureBoxBkGrnd3"
        Me.PictureBoxBkGrnd3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd3.TabIndex = 3
        '
        'PictureBoxBkGrnd4
        '
        Me.PictureBoxBkGrnd4.BackColor = System.Drawing.Color.SaddleBrown
        Me.PictureBoxBkGrnd4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd4.Location = New System.Drawing.Point(166, 24)
        Me.PictureBoxBkGrnd4.Name = "PictureBoxBkGrnd4"
        Me.PictureBoxBkGrnd4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd4.TabIndex = 4
        '
        'PictureBoxBkGrnd5
        '
        Me.PictureBoxBkGrnd5.BackColor = System.Drawing.Color.Black
        Me.PictureBoxBkGrnd5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd5.Location = New System.Drawing.Point(220, 24)
        Me.PictureBoxBkGrnd5.Name = "PictureBoxBkGrnd5"
        Me.PictureBoxBkGrnd5.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd5.TabIndex = 5
        '
        'PictureBoxBkGrnd6
        '
        Me.PictureBoxBkGrnd6.BackColor = System.Drawing.Color.White
        Me.PictureBoxBkGrnd6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxBkGrnd6.Location = New System.Drawing.Point(274, 24)
        Me.PictureBoxBkGrnd6.Name = "PictureBoxBkGrnd6"
        Me.PictureBoxBkGrnd6.Size = New System.Drawing.Size(50, 50)
        Me.PictureBoxBkGrnd6.TabIndex = 6
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label25)
        Me.Panel13.Controls.Add(Me.Label26)
        Me.Panel13.Controls.Add(Me.NumericScreenw)
        Me.Panel13.Controls.Add(Me.Label27)
        Me.Panel13.Controls.Add(Me.NumericScreenH)
        Me.Panel13.Controls.Add(Me.CheckBoxLockScreenSize)
        Me.Panel13.Location = New System.Drawing.Point(338, 606)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(200, 96)
        Me.Panel13.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Console screen (pixels)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Width"
        '
        'NumericScreenw
        '
        Me.NumericScreenw.Location = New System.Drawing.Point(60, 24)
        Me.NumericScreenw.Maximum = New Decimal(New Integer() {3840, 0, 0, 0})
        Me.NumericScreenw.Minimum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericScreenw.Name = "NumericScreenw"
        Me.NumericScreenw.Size = New System.Drawing.Size(64, 20)
        Me.NumericScreenw.TabIndex = 2
        Me.NumericScreenw.Value = New Decimal(New Integer() {1016, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 51)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Height"
        '
        'NumericScreenH
        '
        Me.NumericScreenH.Location = New System.Drawing.Point(60, 48)
        Me.NumericScreenH.Maximum = New Decimal(New Integer() {2160, 0, 0, 0})
        Me.NumericScreenH.Minimum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericScreenH.Name = "NumericScreenH"
        Me.NumericScreenH.Size = New System.Drawing.Size(64, 20)
        Me.NumericScreenH.TabIndex = 4
        Me.NumericScreenH.Value = New Decimal(New Integer() {680, 0, 0, 0})
        '
        'CheckBoxLockScreenSize
        '
        Me.CheckBoxLockScreenSize.Location = New System.Drawing.Point(4, 72)
        Me.CheckBoxLockScreenSize.Name = "CheckBoxLockScreenSize"
        Me.CheckBoxLockScreenSize.Size = New System.Drawing.Size(150, 20)
        Me.CheckBoxLockScreenSize.TabIndex = 5
        Me.CheckBoxLockScreenSize.Text = "Lock screen size"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label28)
        Me.Panel14.Controls.Add(Me.CheckBoxControlPage)
        Me.Panel14.Controls.Add(Me.CheckBoxKeyboardPage)
        Me.Panel14.Controls.Add(Me.CheckBoxWindPage)
        Me.Panel14.Controls.Add(Me.CheckBoxEnclosurePage)
        Me.Panel14.Location = New System.Drawing.Point(542, 606)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(242, 96)
        Me.Panel14.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(4, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Standard pages"
        '
        'CheckBoxControlPage
        '
        Me.CheckBoxControlPage.Location = New System.Drawing.Point(4, 24)
        Me.CheckBoxControlPage.Name = "CheckBoxControlPage"
        Me.CheckBoxControlPage.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxControlPage.TabIndex = 1
        Me.CheckBoxControlPage.Text = "Controls"
        '
        'CheckBoxKeyboardPage
        '
        Me.CheckBoxKeyboardPage.Location = New System.Drawing.Point(120, 24)
        Me.CheckBoxKeyboardPage.Name = "CheckBoxKeyboardPage"
        Me.CheckBoxKeyboardPage.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxKeyboardPage.TabIndex = 2
        Me.CheckBoxKeyboardPage.Text = "Keyboards"
        '
        'CheckBoxWindPage
        '
        Me.CheckBoxWindPage.Location = New System.Drawing.Point(4, 48)
        Me.CheckBoxWindPage.Name = "CheckBoxWindPage"
        Me.CheckBoxWindPage.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxWindPage.TabIndex = 3
        Me.CheckBoxWindPage.Text = "Wind"
        '
        'CheckBoxEnclosurePage
        '
        Me.CheckBoxEnclosurePage.Location = New System.Drawing.Point(120, 48)
        Me.CheckBoxEnclosurePage.Name = "CheckBoxEnclosurePage"
        Me.CheckBoxEnclosurePage.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxEnclosurePage.TabIndex = 4
        Me.CheckBoxEnclosurePage.Text = "Enclosures"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label21)
        Me.Panel15.Controls.Add(Me.NumericGenerals)
        Me.Panel15.Controls.Add(Me.RadioButtonGenButtonID24)
        Me.Panel15.Controls.Add(Me.PictureBoxRound)
        Me.Panel15.Controls.Add(Me.RadioButtonGenToePISTON)
        Me.Panel15.Controls.Add(Me.PictureBoxToePiston)
        Me.Panel15.Controls.Add(Me.Label30)
        Me.Panel15.Controls.Add(Me.TextBoxGenX)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Controls.Add(Me.TextBoxGenY)
        Me.Panel15.Location = New System.Drawing.Point(4, 706)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(330, 104)
        Me.Panel15.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Generals"
        '
        'NumericGenerals
        '
        Me.NumericGenerals.Location = New System.Drawing.Point(70, 4)
        Me.NumericGenerals.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericGenerals.Name = "NumericGenerals"
        Me.NumericGenerals.Size = New System.Drawing.Size(50, 20)
        Me.NumericGenerals.TabIndex = 1
        '
        'RadioButtonGenButtonID24
        '
        Me.RadioButtonGenButtonID24.Location = New System.Drawing.Point(4, 36)
        Me.RadioButtonGenButtonID24.Name = "RadioButtonGenButtonID24"
        Me.RadioButtonGenButtonID24.Size = New System.Drawing.Size(110, 20)
        Me.RadioButtonGenButtonID24.TabIndex = 2
        Me.RadioButtonGenButtonID24.Text = "Round button"
        '
        'PictureBoxRound
        '
        Me.PictureBoxRound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxRound.Location = New System.Drawing.Point(116, 30)
        Me.PictureBoxRound.Name = "PictureBoxRound"
        Me.PictureBoxRound.Size = New System.Drawing.Size(40, 32)
        Me.PictureBoxRound.TabIndex = 3
        '
        'RadioButtonGenToePISTON
        '
        Me.RadioButtonGenToePISTON.Location = New System.Drawing.Point(166, 36)
        Me.RadioButtonGenToePISTON.Name = "RadioButtonGenToePISTON"
        Me.RadioButtonGenToePISTON.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonGenToePISTON.TabIndex = 4
        Me.RadioButtonGenToePISTON.Text = "Toe piston"
        '
        'PictureBoxToePiston
        '
        Me.PictureBoxToePiston.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxToePiston.Location = New System.Drawing.Point(270, 30)
        Me.PictureBoxToePiston.Name = "PictureBoxToePiston"
        Me.PictureBoxToePiston.Size = New System.Drawing.Size(40, 32)
        Me.PictureBoxToePiston.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 77)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Position X"
        '
        'TextBoxGenX
        '
        Me.TextBoxGenX.Location = New System.Drawing.Point(74, 74)
        Me.TextBoxGenX.Name = "TextBoxGenX"
        Me.TextBoxGenX.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxGenX.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(134, 77)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Y"
        '
        'TextBoxGenY
        '
        Me.TextBoxGenY.Location = New System.Drawing.Point(154, 74)
        Me.TextBoxGenY.Name = "TextBoxGenY"
        Me.TextBoxGenY.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxGenY.TabIndex = 9
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.RadioButtonDivRect)
        Me.Panel4.Controls.Add(Me.PictureBoxDivRect)
        Me.Panel4.Controls.Add(Me.RadioButtonDivRoundID28)
        Me.Panel4.Controls.Add(Me.PictureBoxDivRound)
        Me.Panel4.Location = New System.Drawing.Point(338, 706)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 104)
        Me.Panel4.TabIndex = 9
        '
        'RadioButtonDivRect
        '
        Me.RadioButtonDivRect.Location = New System.Drawing.Point(4, 14)
        Me.RadioButtonDivRect.Name = "RadioButtonDivRect"
        Me.RadioButtonDivRect.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonDivRect.TabIndex = 0
        Me.RadioButtonDivRect.Text = "Rect. divisionals"
        '
        'PictureBoxDivRect
        '
        Me.PictureBoxDivRect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxDivRect.Location = New System.Drawing.Point(150, 8)
        Me.PictureBoxDivRect.Name = "PictureBoxDivRect"
        Me.PictureBoxDivRect.Size = New System.Drawing.Size(40, 32)
        Me.PictureBoxDivRect.TabIndex = 1
        '
        'RadioButtonDivRoundID28
        '
        Me.RadioButtonDivRoundID28.Location = New System.Drawing.Point(4, 62)
        Me.RadioButtonDivRoundID28.Name = "RadioButtonDivRoundID28"
        Me.RadioButtonDivRoundID28.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonDivRoundID28.TabIndex = 2
        Me.RadioButtonDivRoundID28.Text = "Round divisionals"
        '
        'PictureBoxDivRound
        '
        Me.PictureBoxDivRound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxDivRound.Location = New System.Drawing.Point(150, 56)
        Me.PictureBoxDivRound.Name = "PictureBoxDivRound"
        Me.PictureBoxDivRound.Size = New System.Drawing.Size(40, 32)
        Me.PictureBoxDivRound.TabIndex = 3
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label32)
        Me.Panel16.Controls.Add(Me.PictureBoxLabel01)
        Me.Panel16.Controls.Add(Me.PictureBoxLabel)
        Me.Panel16.Controls.Add(Me.PictureBoxLabel03)
        Me.Panel16.Location = New System.Drawing.Point(542, 706)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(242, 104)
        Me.Panel16.TabIndex = 10
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Label style"
        '
        'PictureBoxLabel01
        '
        Me.PictureBoxLabel01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxLabel01.Location = New System.Drawing.Point(4, 26)
        Me.PictureBoxLabel01.Name = "PictureBoxLabel01"
        Me.PictureBoxLabel01.Size = New System.Drawing.Size(72, 36)
        Me.PictureBoxLabel01.TabIndex = 1
        '
        'PictureBoxLabel
        '
        Me.PictureBoxLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxLabel.Location = New System.Drawing.Point(84, 26)
        Me.PictureBoxLabel.Name = "PictureBoxLabel"
        Me.PictureBoxLabel.Size = New System.Drawing.Size(72, 36)
        Me.PictureBoxLabel.TabIndex = 2
        '
        'PictureBoxLabel03
        '
        Me.PictureBoxLabel03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxLabel03.Location = New System.Drawing.Point(164, 26)
        Me.PictureBoxLabel03.Name = "PictureBoxLabel03"
        Me.PictureBoxLabel03.Size = New System.Drawing.Size(72, 36)
        Me.PictureBoxLabel03.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.TrackBarTuningError)
        Me.Panel6.Controls.Add(Me.LabelTuningError)
        Me.Panel6.Location = New System.Drawing.Point(4, 814)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(388, 102)
        Me.Panel6.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Max. tuning error (Hz)"
        '
        'TrackBarTuningError
        '
        Me.TrackBarTuningError.Location = New System.Drawing.Point(4, 24)
        Me.TrackBarTuningError.Maximum = 20
        Me.TrackBarTuningError.Name = "TrackBarTuningError"
        Me.TrackBarTuningError.Size = New System.Drawing.Size(300, 45)
        Me.TrackBarTuningError.TabIndex = 1
        Me.TrackBarTuningError.TickFrequency = 5
        '
        'LabelTuningError
        '
        Me.LabelTuningError.AutoSize = True
        Me.LabelTuningError.Location = New System.Drawing.Point(310, 32)
        Me.LabelTuningError.Name = "LabelTuningError"
        Me.LabelTuningError.TabIndex = 2
        Me.LabelTuningError.Text = "0"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.TrackBarGrid)
        Me.Panel7.Controls.Add(Me.LabelGrid)
        Me.Panel7.Location = New System.Drawing.Point(396, 814)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(388, 102)
        Me.Panel7.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Grid"
        '
        'TrackBarGrid
        '
        Me.TrackBarGrid.Location = New System.Drawing.Point(4, 24)
        Me.TrackBarGrid.Maximum = 50
        Me.TrackBarGrid.Minimum = 1
        Me.TrackBarGrid.Name = "TrackBarGrid"
        Me.TrackBarGrid.Size = New System.Drawing.Size(300, 45)
        Me.TrackBarGrid.TabIndex = 1
        Me.TrackBarGrid.TickFrequency = 5
        Me.TrackBarGrid.Value = 10
        '
        'LabelGrid
        '
        Me.LabelGrid.AutoSize = True
        Me.LabelGrid.Location = New System.Drawing.Point(310, 32)
        Me.LabelGrid.Name = "LabelGrid"
        Me.LabelGrid.TabIndex = 2
        Me.LabelGrid.Text = "10 x 10"
        '
        'PanelConsole
        '
        Me.PanelConsole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelConsole.Controls.Add(Me.Label5)
        Me.PanelConsole.Controls.Add(Me.CheckBox_Add_Pedal)
        Me.PanelConsole.Controls.Add(Me.TextBoxKeyPedal)
        Me.PanelConsole.Controls.Add(Me.CheckBox_Add_Great)
        Me.PanelConsole.Controls.Add(Me.TextBoxKeyGreat)
        Me.PanelConsole.Controls.Add(Me.CheckBox_Add_Swell)
        Me.PanelConsole.Controls.Add(Me.TextBoxKeySwell)
        Me.PanelConsole.Controls.Add(Me.CheckBox_Add_Positive)
        Me.PanelConsole.Controls.Add(Me.TextBoxKeyPosit)
        Me.PanelConsole.Controls.Add(Me.CheckBox_Add_Choir)
        Me.PanelConsole.Controls.Add(Me.TextBoxKeyChoir)
        Me.PanelConsole.Location = New System.Drawing.Point(788, 98)
        Me.PanelConsole.Name = "PanelConsole"
        Me.PanelConsole.Size = New System.Drawing.Size(220, 150)
        Me.PanelConsole.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Active manuals / keys"
        '
        'CheckBox_Add_Pedal
        '
        Me.CheckBox_Add_Pedal.Location = New System.Drawing.Point(4, 24)
        Me.CheckBox_Add_Pedal.Name = "CheckBox_Add_Pedal"
        Me.CheckBox_Add_Pedal.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox_Add_Pedal.TabIndex = 1
        Me.CheckBox_Add_Pedal.Text = "Pedal"
        '
        'TextBoxKeyPedal
        '
        Me.TextBoxKeyPedal.Location = New System.Drawing.Point(110, 24)
        Me.TextBoxKeyPedal.Name = "TextBoxKeyPedal"
        Me.TextBoxKeyPedal.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxKeyPedal.TabIndex = 2
        '
        'CheckBox_Add_Great
        '
        Me.CheckBox_Add_Great.Location = New System.Drawing.Point(4, 48)
        Me.CheckBox_Add_Great.Name = "CheckBox_Add_Great"
        Me.CheckBox_Add_Great.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox_Add_Great.TabIndex = 3
        Me.CheckBox_Add_Great.Text = "Great"
        '
        'TextBoxKeyGreat
        '
        Me.TextBoxKeyGreat.Location = New System.Drawing.Point(110, 48)
        Me.TextBoxKeyGreat.Name = "TextBoxKeyGreat"
        Me.TextBoxKeyGreat.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxKeyGreat.TabIndex = 4
        '
        'CheckBox_Add_Swell
        '
        Me.CheckBox_Add_Swell.Location = New System.Drawing.Point(4, 72)
        Me.CheckBox_Add_Swell.Name = "CheckBox_Add_Swell"
        Me.CheckBox_Add_Swell.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox_Add_Swell.TabIndex = 5
        Me.CheckBox_Add_Swell.Text = "Swell"
        '
        'TextBoxKeySwell
        '
        Me.TextBoxKeySwell.Location = New System.Drawing.Point(110, 72)
        Me.TextBoxKeySwell.Name = "TextBoxKeySwell"
        Me.TextBoxKeySwell.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxKeySwell.TabIndex = 6
        '
        'CheckBox_Add_Positive
        '
        Me.CheckBox_Add_Positive.Location = New System.Drawing.Point(4, 96)
        Me.CheckBox_Add_Positive.Name = "CheckBox_Add_Positive"
        Me.CheckBox_Add_Positive.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox_Add_Positive.TabIndex = 7
        Me.CheckBox_Add_Positive.Text = "Positive"
        '
        'TextBoxKeyPosit
        '
        Me.TextBoxKeyPosit.Location = New System.Drawing.Point(110, 96)
        Me.TextBoxKeyPosit.Name = "TextBoxKeyPosit"
        Me.TextBoxKeyPosit.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxKeyPosit.TabIndex = 8
        '
        'CheckBox_Add_Choir
        '
        Me.CheckBox_Add_Choir.Location = New System.Drawing.Point(4, 120)
        Me.CheckBox_Add_Choir.Name = "CheckBox_Add_Choir"
        Me.CheckBox_Add_Choir.Size = New System.Drawing.Size(100, 20)
        Me.CheckBox_Add_Choir.TabIndex = 9
        Me.CheckBox_Add_Choir.Text = "Choir"
        '
        'TextBoxKeyChoir
        '
        Me.TextBoxKeyChoir.Location = New System.Drawing.Point(110, 120)
        Me.TextBoxKeyChoir.Name = "TextBoxKeyChoir"
        Me.TextBoxKeyChoir.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxKeyChoir.TabIndex = 10
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label14)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Controls.Add(Me.NumericPedal)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.NumericGreat)
        Me.Panel12.Controls.Add(Me.Label17)
        Me.Panel12.Controls.Add(Me.NumericSwell)
        Me.Panel12.Controls.Add(Me.Label19)
        Me.Panel12.Controls.Add(Me.NumericPositive)
        Me.Panel12.Controls.Add(Me.Label20)
        Me.Panel12.Controls.Add(Me.NumericChoir)
        Me.Panel12.Location = New System.Drawing.Point(1012, 98)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(228, 150)
        Me.Panel12.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Divisional pistons"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Pedal"
        '
        'NumericPedal
        '
        Me.NumericPedal.Location = New System.Drawing.Point(80, 24)
        Me.NumericPedal.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericPedal.Name = "NumericPedal"
        Me.NumericPedal.Size = New System.Drawing.Size(50, 20)
        Me.NumericPedal.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Great"
        '
        'NumericGreat
        '
        Me.NumericGreat.Location = New System.Drawing.Point(80, 48)
        Me.NumericGreat.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericGreat.Name = "NumericGreat"
        Me.NumericGreat.Size = New System.Drawing.Size(50, 20)
        Me.NumericGreat.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Swell"
        '
        'NumericSwell
        '
        Me.NumericSwell.Location = New System.Drawing.Point(80, 72)
        Me.NumericSwell.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericSwell.Name = "NumericSwell"
        Me.NumericSwell.Size = New System.Drawing.Size(50, 20)
        Me.NumericSwell.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Positive"
        '
        'NumericPositive
        '
        Me.NumericPositive.Location = New System.Drawing.Point(80, 96)
        Me.NumericPositive.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericPositive.Name = "NumericPositive"
        Me.NumericPositive.Size = New System.Drawing.Size(50, 20)
        Me.NumericPositive.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Choir"
        '
        'NumericChoir
        '
        Me.NumericChoir.Location = New System.Drawing.Point(80, 120)
        Me.NumericChoir.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericChoir.Name = "NumericChoir"
        Me.NumericChoir.Size = New System.Drawing.Size(50, 20)
        Me.NumericChoir.TabIndex = 10
        '
        'PanelParamStop
        '
        Me.PanelParamStop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelParamStop.Controls.Add(Me.LabelEditedStop)
        Me.PanelParamStop.Controls.Add(Me.Label11)
        Me.PanelParamStop.Controls.Add(Me.TextBoxDisplayedName)
        Me.PanelParamStop.Controls.Add(Me.Panel10)
        Me.PanelParamStop.Controls.Add(Me.Label2)
        Me.PanelParamStop.Controls.Add(Me.TextBoxPitch36)
        Me.PanelParamStop.Controls.Add(Me.Label3)
        Me.PanelParamStop.Controls.Add(Me.TextBoxPitch96)
        Me.PanelParamStop.Controls.Add(Me.PanelTranspo)
        Me.PanelParamStop.Controls.Add(Me.Panel11)
        Me.PanelParamStop.Controls.Add(Me.Label23)
        Me.PanelParamStop.Controls.Add(Me.NumericPipesLayout)
        Me.PanelParamStop.Controls.Add(Me.LabelPipesLayout)
        Me.PanelParamStop.Controls.Add(Me.CheckBoxIsPercussive)
        Me.PanelParamStop.Controls.Add(Me.Label6)
        Me.PanelParamStop.Controls.Add(Me.TextBoxSampleSet)
        Me.PanelParamStop.Controls.Add(Me.Label37)
        Me.PanelParamStop.Controls.Add(Me.NumericTruncation)
        Me.PanelParamStop.Controls.Add(Me.LabelTruncation)
        Me.PanelParamStop.Controls.Add(Me.Label1)
        Me.PanelParamStop.Controls.Add(Me.LabelReverb)
        Me.PanelParamStop.Controls.Add(Me.LabelTremDepth)
        Me.PanelParamStop.Controls.Add(Me.TrackBarReverb)
        Me.PanelParamStop.Controls.Add(Me.TrackBarTremulantDepth)
        Me.PanelParamStop.Location = New System.Drawing.Point(788, 252)
        Me.PanelParamStop.Name = "PanelParamStop"
        Me.PanelParamStop.Size = New System.Drawing.Size(452, 349)
        Me.PanelParamStop.TabIndex = 15
        '
        'LabelEditedStop
        '
        Me.LabelEditedStop.Location = New System.Drawing.Point(4, 4)
        Me.LabelEditedStop.Name = "LabelEditedStop"
        Me.LabelEditedStop.Size = New System.Drawing.Size(440, 20)
        Me.LabelEditedStop.TabIndex = 0
        Me.LabelEditedStop.Text = "Active stop"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Displayed name"
        '
        'TextBoxDisplayedName
        '
        Me.TextBoxDisplayedName.Location = New System.Drawing.Point(100, 30)
        Me.TextBoxDisplayedName.Name = "TextBoxDisplayedName"
        Me.TextBoxDisplayedName.Size = New System.Drawing.Size(240, 20)
        Me.TextBoxDisplayedName.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Labelvolume36)
        Me.Panel10.Controls.Add(Me.LabelBassVolume)
        Me.Panel10.Controls.Add(Me.LabelVolume96)
        Me.Panel10.Controls.Add(Me.LabelTreebleVolume)
        Me.Panel10.Controls.Add(Me.TrackBarVolume36)
        Me.Panel10.Controls.Add(Me.TrackBarVolume96)
        Me.Panel10.Location = New System.Drawing.Point(0, 54)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(450, 68)
        Me.Panel10.TabIndex = 3
        '
        'Labelvolume36
        '
        Me.Labelvolume36.AutoSize = True
        Me.Labelvolume36.Location = New System.Drawing.Point(4, 2)
        Me.Labelvolume36.Name = "Labelvolume36"
        Me.Labelvolume36.TabIndex = 0
        Me.Labelvolume36.Text = "Bass"
        '
        'LabelBassVolume
        '
        Me.LabelBassVolume.AutoSize = True
        Me.LabelBassVolume.Location = New System.Drawing.Point(150, 2)
        Me.LabelBassVolume.Name = "LabelBassVolume"
        Me.LabelBassVolume.TabIndex = 1
        Me.LabelBassVolume.Text = "0 dB"
        '
        'LabelVolume96
        '
        Me.LabelVolume96.AutoSize = True
        Me.LabelVolume96.Location = New System.Drawing.Point(226, 2)
        Me.LabelVolume96.Name = "LabelVolume96"
        Me.LabelVolume96.TabIndex = 2
        Me.LabelVolume96.Text = "Treeble"
        '
        'LabelTreebleVolume
        '
        Me.LabelTreebleVolume.AutoSize = True
        Me.LabelTreebleVolume.Location = New System.Drawing.Point(372, 2)
        Me.LabelTreebleVolume.Name = "LabelTreebleVolume"
        Me.LabelTreebleVolume.TabIndex = 3
        Me.LabelTreebleVolume.Text = "0 dB"
        '
        'TrackBarVolume36
        '
        Me.TrackBarVolume36.Location = New System.Drawing.Point(4, 20)
        Me.TrackBarVolume36.Maximum = 30
        Me.TrackBarVolume36.Minimum = -30
        Me.TrackBarVolume36.Name = "TrackBarVolume36"
        Me.TrackBarVolume36.Size = New System.Drawing.Size(216, 45)
        Me.TrackBarVolume36.TabIndex = 4
        Me.TrackBarVolume36.TickFrequency = 5
        '
        'TrackBarVolume96
        '
        Me.TrackBarVolume96.Location = New System.Drawing.Point(226, 20)
        Me.TrackBarVolume96.Maximum = 30
        Me.TrackBarVolume96.Minimum = -30
        Me.TrackBarVolume96.Name = "TrackBarVolume96"
        Me.TrackBarVolume96.Size = New System.Drawing.Size(216, 45)
        Me.TrackBarVolume96.TabIndex = 5
        Me.TrackBarVolume96.TickFrequency = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Pitch 36 (cents)"
        '
        'TextBoxPitch36
        '
        Me.TextBoxPitch36.Location = New System.Drawing.Point(100, 126)
        Me.TextBoxPitch36.Name = "TextBoxPitch36"
        Me.TextBoxPitch36.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxPitch36.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(226, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Pitch 96 (cents)"
        '
        'TextBoxPitch96
        '
        Me.TextBoxPitch96.Location = New System.Drawing.Point(322, 126)
        Me.TextBoxPitch96.Name = "TextBoxPitch96"
        Me.TextBoxPitch96.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxPitch96.TabIndex = 7
        '
        'PanelTranspo
        '
        Me.PanelTranspo.Controls.Add(Me.Label9)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonTranspo0)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonTranspo3)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonTranspo5)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonTranspo7)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonOctaveUp)
        Me.PanelTranspo.Controls.Add(Me.RadioButtonOctaveDown)
        Me.PanelTranspo.Location = New System.Drawing.Point(0, 150)
        Me.PanelTranspo.Name = "PanelTranspo"
        Me.PanelTranspo.Size = New System.Drawing.Size(450, 24)
        Me.PanelTranspo.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Transpose"
        '
        'RadioButtonTranspo0
        '
        Me.RadioButtonTranspo0.Location = New System.Drawing.Point(72, 2)
        Me.RadioButtonTranspo0.Name = "RadioButtonTranspo0"
        Me.RadioButtonTranspo0.Size = New System.Drawing.Size(56, 20)
        Me.RadioButtonTranspo0.TabIndex = 1
        Me.RadioButtonTranspo0.Text = "None"
        '
        'RadioButtonTranspo3
        '
        Me.RadioButtonTranspo3.Location = New System.Drawing.Point(130, 2)
        Me.RadioButtonTranspo3.Name = "RadioButtonTranspo3"
        Me.RadioButtonTranspo3.Size = New System.Drawing.Size(48, 20)
        Me.RadioButtonTranspo3.TabIndex = 2
        Me.RadioButtonTranspo3.Text = "3rd"
        '
        'RadioButtonTranspo5
        '
        Me.RadioButtonTranspo5.Location = New System.Drawing.Point(180, 2)
        Me.RadioButtonTranspo5.Name = "RadioButtonTranspo5"
        Me.RadioButtonTranspo5.Size = New System.Drawing.Size(48, 20)
        Me.RadioButtonTranspo5.TabIndex = 3
        Me.RadioButtonTranspo5.Text = "5th"
        '
        'RadioButtonTranspo7
        '
        Me.RadioButtonTranspo7.Location = New System.Drawing.Point(230, 2)
        Me.RadioButtonTranspo7.Name = "RadioButtonTranspo7"
        Me.RadioButtonTranspo7.Size = New System.Drawing.Size(48, 20)
        Me.RadioButtonTranspo7.TabIndex = 4
        Me.RadioButtonTranspo7.Text = "7th"
        '
        'RadioButtonOctaveUp
        '
        Me.RadioButtonOctaveUp.Location = New System.Drawing.Point(280, 2)
        Me.RadioButtonOctaveUp.Name = "RadioButtonOctaveUp"
        Me.RadioButtonOctaveUp.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonOctaveUp.TabIndex = 5
        Me.RadioButtonOctaveUp.Text = "Octave +"
        '
        'RadioButtonOctaveDown
        '
        Me.RadioButtonOctaveDown.Location = New System.Drawing.Point(362, 2)
        Me.RadioButtonOctaveDown.Name = "RadioButtonOctaveDown"
        Me.RadioButtonOctaveDown.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonOctaveDown.TabIndex = 6
        Me.RadioButtonOctaveDown.Text = "Octave -"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.CheckBoxIsEnclosed)
        Me.Panel11.Controls.Add(Me.LabelEnclosure)
        Me.Panel11.Controls.Add(Me.Label22)
        Me.Panel11.Controls.Add(Me.NumericSwellBox)
        Me.Panel11.Controls.Add(Me.LabelSboxInfo)
        Me.Panel11.Location = New System.Drawing.Point(0, 176)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(450, 24)
        Me.Panel11.TabIndex = 9
        '
        'CheckBoxIsEnclosed
        '
        Me.CheckBoxIsEnclosed.Location = New System.Drawing.Point(4, 2)
        Me.CheckBoxIsEnclosed.Name = "CheckBoxIsEnclosed"
        Me.CheckBoxIsEnclosed.Size = New System.Drawing.Size(90, 20)
        Me.CheckBoxIsEnclosed.TabIndex = 0
        Me.CheckBoxIsEnclosed.Text = "Is enclosed"
        '
        'LabelEnclosure
        '
        Me.LabelEnclosure.AutoSize = True
        Me.LabelEnclosure.Location = New System.Drawing.Point(96, 5)
        Me.LabelEnclosure.Name = "LabelEnclosure"
        Me.LabelEnclosure.TabIndex = 1
        Me.LabelEnclosure.Text = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(132, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Swell box model"
        '
        'NumericSwellBox
        '
        Me.NumericSwellBox.Location = New System.Drawing.Point(230, 2)
        Me.NumericSwellBox.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericSwellBox.Name = "NumericSwellBox"
        Me.NumericSwellBox.Size = New System.Drawing.Size(40, 20)
        Me.NumericSwellBox.TabIndex = 3
        '
        'LabelSboxInfo
        '
        Me.LabelSboxInfo.AutoSize = True
        Me.LabelSboxInfo.Location = New System.Drawing.Point(276, 5)
        Me.LabelSboxInfo.Name = "LabelSboxInfo"
        Me.LabelSboxInfo.TabIndex = 4
        Me.LabelSboxInfo.Text = "(1 = normal, 2, 3)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 207)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Pipes layout"
        '
        'NumericPipesLayout
        '
        Me.NumericPipesLayout.Location = New System.Drawing.Point(84, 204)
        Me.NumericPipesLayout.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericPipesLayout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericPipesLayout.Name = "NumericPipesLayout"
        Me.NumericPipesLayout.Size = New System.Drawing.Size(40, 20)
        Me.NumericPipesLayout.TabIndex = 11
        Me.NumericPipesLayout.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelPipesLayout
        '
        Me.LabelPipesLayout.AutoSize = True
        Me.LabelPipesLayout.Location = New System.Drawing.Point(130, 207)
        Me.LabelPipesLayout.Name = "LabelPipesLayout"
        Me.LabelPipesLayout.TabIndex = 12
        Me.LabelPipesLayout.Text = "(1 to 6, see Help)"
        '
        'CheckBoxIsPercussive
        '
        Me.CheckBoxIsPercussive.Location = New System.Drawing.Point(300, 204)
        Me.CheckBoxIsPercussive.Name = "CheckBoxIsPercussive"
        Me.CheckBoxIsPercussive.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxIsPercussive.TabIndex = 13
        Me.CheckBoxIsPercussive.Text = "Is percussive"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Sample set"
        '
        'TextBoxSampleSet
        '
        Me.TextBoxSampleSet.Location = New System.Drawing.Point(84, 230)
        Me.TextBoxSampleSet.Name = "TextBoxSampleSet"
        Me.TextBoxSampleSet.Size = New System.Drawing.Size(70, 20)
        Me.TextBoxSampleSet.TabIndex = 15
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 259)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 16
        Me.Label37.Text = "Truncation"
        '
        'NumericTruncation
        '
        Me.NumericTruncation.Location = New System.Drawing.Point(84, 256)
        Me.NumericTruncation.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericTruncation.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericTruncation.Name = "NumericTruncation"
        Me.NumericTruncation.Size = New System.Drawing.Size(40, 20)
        Me.NumericTruncation.TabIndex = 17
        Me.NumericTruncation.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelTruncation
        '
        Me.LabelTruncation.AutoSize = True
        Me.LabelTruncation.Location = New System.Drawing.Point(130, 259)
        Me.LabelTruncation.Name = "LabelTruncation"
        Me.LabelTruncation.TabIndex = 18
        Me.LabelTruncation.Text = "No Truncation"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 282)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Reverb tail"
        '
        'LabelReverb
        '
        Me.LabelReverb.AutoSize = True
        Me.LabelReverb.Location = New System.Drawing.Point(150, 282)
        Me.LabelReverb.Name = "LabelReverb"
        Me.LabelReverb.TabIndex = 20
        Me.LabelReverb.Text = "2000 (ms)"
        '
        'LabelTremDepth
        '
        Me.LabelTremDepth.AutoSize = True
        Me.LabelTremDepth.Location = New System.Drawing.Point(226, 282)
        Me.LabelTremDepth.Name = "LabelTremDepth"
        Me.LabelTremDepth.TabIndex = 21
        Me.LabelTremDepth.Text = "Trem. Depth 0"
        '
        'TrackBarReverb
        '
        Me.TrackBarReverb.LargeChange = 100
        Me.TrackBarReverb.Location = New System.Drawing.Point(4, 300)
        Me.TrackBarReverb.Maximum = 5000
        Me.TrackBarReverb.Name = "TrackBarReverb"
        Me.TrackBarReverb.Size = New System.Drawing.Size(216, 45)
        Me.TrackBarReverb.SmallChange = 10
        Me.TrackBarReverb.TabIndex = 22
        Me.TrackBarReverb.TickFrequency = 500
        Me.TrackBarReverb.Value = 2000
        '
        'TrackBarTremulantDepth
        '
        Me.TrackBarTremulantDepth.Location = New System.Drawing.Point(226, 300)
        Me.TrackBarTremulantDepth.Maximum = 20
        Me.TrackBarTremulantDepth.Minimum = -20
        Me.TrackBarTremulantDepth.Name = "TrackBarTremulantDepth"
        Me.TrackBarTremulantDepth.Size = New System.Drawing.Size(216, 45)
        Me.TrackBarTremulantDepth.TabIndex = 23
        Me.TrackBarTremulantDepth.TickFrequency = 5
        '
        'PanelSamples
        '
        Me.PanelSamples.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSamples.Controls.Add(Me.Label35)
        Me.PanelSamples.Controls.Add(Me.LabelActiveManual)
        Me.PanelSamples.Controls.Add(Me.Label36)
        Me.PanelSamples.Controls.Add(Me.LabelActiveRank)
        Me.PanelSamples.Controls.Add(Me.Panel8)
        Me.PanelSamples.Controls.Add(Me.Panel5)
        Me.PanelSamples.Location = New System.Drawing.Point(788, 603)
        Me.PanelSamples.Name = "PanelSamples"
        Me.PanelSamples.Size = New System.Drawing.Size(452, 182)
        Me.PanelSamples.TabIndex = 16
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Manual"
        '
        'LabelActiveManual
        '
        Me.LabelActiveManual.AutoSize = True
        Me.LabelActiveManual.Location = New System.Drawing.Point(60, 4)
        Me.LabelActiveManual.Name = "LabelActiveManual"
        Me.LabelActiveManual.TabIndex = 1
        Me.LabelActiveManual.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(190, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Rank"
        '
        'LabelActiveRank
        '
        Me.LabelActiveRank.AutoSize = True
        Me.LabelActiveRank.Location = New System.Drawing.Point(236, 4)
        Me.LabelActiveRank.Name = "LabelActiveRank"
        Me.LabelActiveRank.TabIndex = 3
        Me.LabelActiveRank.Text = ""
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.LabelDuration)
        Me.Panel8.Controls.Add(Me.CheckBoxNormalRelease)
        Me.Panel8.Controls.Add(Me.LabelNormalReleaseFolder)
        Me.Panel8.Controls.Add(Me.CheckBoxMediumRelease)
        Me.Panel8.Controls.Add(Me.LabelMediumReleaseFolder)
        Me.Panel8.Controls.Add(Me.TextBoxMediumDuration)
        Me.Panel8.Controls.Add(Me.CheckBoxShortRelease)
        Me.Panel8.Controls.Add(Me.LabelShortReleaseFolder)
        Me.Panel8.Controls.Add(Me.TextBoxShortDuration)
        Me.Panel8.Location = New System.Drawing.Point(0, 22)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(450, 90)
        Me.Panel8.TabIndex = 4
        '
        'LabelDuration
        '
        Me.LabelDuration.AutoSize = True
        Me.LabelDuration.Location = New System.Drawing.Point(340, 2)
        Me.LabelDuration.Name = "LabelDuration"
        Me.LabelDuration.TabIndex = 0
        Me.LabelDuration.Text = "Max. duration (ms)"
        '
        'CheckBoxNormalRelease
        '
        Me.CheckBoxNormalRelease.Location = New System.Drawing.Point(4, 18)
        Me.CheckBoxNormalRelease.Name = "CheckBoxNormalRelease"
        Me.CheckBoxNormalRelease.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxNormalRelease.TabIndex = 1
        Me.CheckBoxNormalRelease.Text = "Normal release"
        '
        'LabelNormalReleaseFolder
        '
        Me.LabelNormalReleaseFolder.Location = New System.Drawing.Point(126, 21)
        Me.LabelNormalReleaseFolder.Name = "LabelNormalReleaseFolder"
        Me.LabelNormalReleaseFolder.Size = New System.Drawing.Size(206, 16)
        Me.LabelNormalReleaseFolder.TabIndex = 2
        '
        'CheckBoxMediumRelease
        '
        Me.CheckBoxMediumRelease.Location = New System.Drawing.Point(4, 42)
        Me.CheckBoxMediumRelease.Name = "CheckBoxMediumRelease"
        Me.CheckBoxMediumRelease.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxMediumRelease.TabIndex = 3
        Me.CheckBoxMediumRelease.Text = "Medium release"
        '
        'LabelMediumReleaseFolder
        '
        Me.LabelMediumReleaseFolder.Location = New System.Drawing.Point(126, 45)
        Me.LabelMediumReleaseFolder.Name = "LabelMediumReleaseFolder"
        Me.LabelMediumReleaseFolder.Size = New System.Drawing.Size(206, 16)
        Me.LabelMediumReleaseFolder.TabIndex = 4
        '
        'TextBoxMediumDuration
        '
        Me.TextBoxMediumDuration.Location = New System.Drawing.Point(340, 42)
        Me.TextBoxMediumDuration.Name = "TextBoxMediumDuration"
        Me.TextBoxMediumDuration.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxMediumDuration.TabIndex = 5
        '
        'CheckBoxShortRelease
        '
        Me.CheckBoxShortRelease.Location = New System.Drawing.Point(4, 66)
        Me.CheckBoxShortRelease.Name = "CheckBoxShortRelease"
        Me.CheckBoxShortRelease.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxShortRelease.TabIndex = 6
        Me.CheckBoxShortRelease.Text = "Short release"
        '
        'LabelShortReleaseFolder
        '
        Me.LabelShortReleaseFolder.Location = New System.Drawing.Point(126, 69)
        Me.LabelShortReleaseFolder.Name = "LabelShortReleaseFolder"
        Me.LabelShortReleaseFolder.Size = New System.Drawing.Size(206, 16)
        Me.LabelShortReleaseFolder.TabIndex = 7
        '
        'TextBoxShortDuration
        '
        Me.TextBoxShortDuration.Location = New System.Drawing.Point(340, 66)
        Me.TextBoxShortDuration.Name = "TextBoxShortDuration"
        Me.TextBoxShortDuration.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxShortDuration.TabIndex = 8
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.LabelTremulant)
        Me.Panel5.Controls.Add(Me.RadioButtonNoTremulant)
        Me.Panel5.Controls.Add(Me.RadioButtonTremFlute8)
        Me.Panel5.Controls.Add(Me.RadioButtonTremGambe8)
        Me.Panel5.Controls.Add(Me.RadioButtonTremTrumpet8)
        Me.Panel5.Controls.Add(Me.RadioButtonTremSalicet4)
        Me.Panel5.Controls.Add(Me.RadioButtonTremPiccolo2)
        Me.Panel5.Location = New System.Drawing.Point(0, 114)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(450, 66)
        Me.Panel5.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Tremulant model"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(226, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Tremulant ID"
        '
        'LabelTremulant
        '
        Me.LabelTremulant.AutoSize = True
        Me.LabelTremulant.Location = New System.Drawing.Point(310, 4)
        Me.LabelTremulant.Name = "LabelTremulant"
        Me.LabelTremulant.TabIndex = 2
        Me.LabelTremulant.Text = ""
        '
        'RadioButtonNoTremulant
        '
        Me.RadioButtonNoTremulant.Location = New System.Drawing.Point(4, 22)
        Me.RadioButtonNoTremulant.Name = "RadioButtonNoTremulant"
        Me.RadioButtonNoTremulant.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonNoTremulant.TabIndex = 3
        Me.RadioButtonNoTremulant.Text = "None"
        '
        'RadioButtonTremFlute8
        '
        Me.RadioButtonTremFlute8.Location = New System.Drawing.Point(150, 22)
        Me.RadioButtonTremFlute8.Name = "RadioButtonTremFlute8"
        Me.RadioButtonTremFlute8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonTremFlute8.TabIndex = 4
        Me.RadioButtonTremFlute8.Text = "Flute 8'"
        '
        'RadioButtonTremGambe8
        '
        Me.RadioButtonTremGambe8.Location = New System.Drawing.Point(296, 22)
        Me.RadioButtonTremGambe8.Name = "RadioButtonTremGambe8"
        Me.RadioButtonTremGambe8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonTremGambe8.TabIndex = 5
        Me.RadioButtonTremGambe8.Text = "Gambe 8'"
        '
        'RadioButtonTremTrumpet8
        '
        Me.RadioButtonTremTrumpet8.Location = New System.Drawing.Point(4, 44)
        Me.RadioButtonTremTrumpet8.Name = "RadioButtonTremTrumpet8"
        Me.RadioButtonTremTrumpet8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonTremTrumpet8.TabIndex = 6
        Me.RadioButtonTremTrumpet8.Text = "Trumpet 8'"
        '
        'RadioButtonTremSalicet4
        '
        Me.RadioButtonTremSalicet4.Location = New System.Drawing.Point(150, 44)
        Me.RadioButtonTremSalicet4.Name = "RadioButtonTremSalicet4"
        Me.RadioButtonTremSalicet4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonTremSalicet4.TabIndex = 7
        Me.RadioButtonTremSalicet4.Text = "Salicet 4'"
        '
        'RadioButtonTremPiccolo2
        '
        Me.RadioButtonTremPiccolo2.Location = New System.Drawing.Point(296, 44)
        Me.RadioButtonTremPiccolo2.Name = "RadioButtonTremPiccolo2"
        Me.RadioButtonTremPiccolo2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButtonTremPiccolo2.TabIndex = 8
        Me.RadioButtonTremPiccolo2.Text = "Piccolo 2'"
        '
        'RTBox
        '
        Me.RTBox.Location = New System.Drawing.Point(788, 789)
        Me.RTBox.Name = "RTBox"
        Me.RTBox.Size = New System.Drawing.Size(452, 127)
        Me.RTBox.TabIndex = 17
        Me.RTBox.WordWrap = False
        '
        'FormMain
        '
        'Fixed pixel layout: scaling to Mono's wider default font would push the form past a 1280 x 1024 screen.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1244, 920)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelRank)
        Me.Controls.Add(Me.PanelCouplers)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.PanelConsole)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.PanelParamStop)
        Me.Controls.Add(Me.PanelSamples)
        Me.Controls.Add(Me.RTBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMain"
        Me.Text = "Pelbetra"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelRank.ResumeLayout(False)
        Me.PanelRank.PerformLayout()
        Me.PanelCouplers.ResumeLayout(False)
        Me.PanelCouplers.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBoxBkGrnd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBkGrnd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBkGrnd3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBkGrnd4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBkGrnd5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBkGrnd6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.NumericScreenw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericScreenH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.NumericGenerals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxToePiston, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxDivRect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDivRound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBoxLabel01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLabel03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.TrackBarTuningError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.TrackBarGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConsole.ResumeLayout(False)
        Me.PanelConsole.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.NumericPedal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericGreat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericSwell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericPositive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericChoir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParamStop.ResumeLayout(False)
        Me.PanelParamStop.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.TrackBarVolume36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarVolume96, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTranspo.ResumeLayout(False)
        Me.PanelTranspo.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.NumericSwellBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericPipesLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericTruncation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarReverb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTremulantDepth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSamples.ResumeLayout(False)
        Me.PanelSamples.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cb01 As System.Windows.Forms.Label
    Friend WithEvents cb05 As System.Windows.Forms.Label
    Friend WithEvents cb04 As System.Windows.Forms.Label
    Friend WithEvents cb03 As System.Windows.Forms.Label
    Friend WithEvents cb02 As System.Windows.Forms.Label
    Friend WithEvents cb06 As System.Windows.Forms.Label
    Friend WithEvents cb48 As System.Windows.Forms.Label
    Friend WithEvents cb47 As System.Windows.Forms.Label
    Friend WithEvents cb46 As System.Windows.Forms.Label
    Friend WithEvents cb45 As System.Windows.Forms.Label
    Friend WithEvents cb44 As System.Windows.Forms.Label
    Friend WithEvents cb43 As System.Windows.Forms.Label
    Friend WithEvents cb42 As System.Windows.Forms.Label
    Friend WithEvents cb41 As System.Windows.Forms.Label
    Friend WithEvents cb40 As System.Windows.Forms.Label
    Friend WithEvents cb39 As System.Windows.Forms.Label
    Friend WithEvents cb38 As System.Windows.Forms.Label
    Friend WithEvents cb37 As System.Windows.Forms.Label
    Friend WithEvents cb36 As System.Windows.Forms.Label
    Friend WithEvents cb35 As System.Windows.Forms.Label
    Friend WithEvents cb34 As System.Windows.Forms.Label
    Friend WithEvents cb33 As System.Windows.Forms.Label
    Friend WithEvents cb32 As System.Windows.Forms.Label
    Friend WithEvents cb31 As System.Windows.Forms.Label
    Friend WithEvents cb30 As System.Windows.Forms.Label
    Friend WithEvents cb29 As System.Windows.Forms.Label
    Friend WithEvents cb28 As System.Windows.Forms.Label
    Friend WithEvents cb27 As System.Windows.Forms.Label
    Friend WithEvents cb26 As System.Windows.Forms.Label
    Friend WithEvents cb25 As System.Windows.Forms.Label
    Friend WithEvents cb24 As System.Windows.Forms.Label
    Friend WithEvents cb23 As System.Windows.Forms.Label
    Friend WithEvents cb22 As System.Windows.Forms.Label
    Friend WithEvents cb21 As System.Windows.Forms.Label
    Friend WithEvents cb20 As System.Windows.Forms.Label
End Class
