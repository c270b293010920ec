' Declares the main form's Windows Forms controls and its shared public state, with no logic of
' its own. Each control is a Friend WithEvents field, so methods declared with a Handles clause on
' these names attach to whatever control the field holds, and they follow it when the field is
' reassigned. The public fields after the controls are plain storage that other code in the class,
' or any code holding a FormMain reference, reads and writes directly. None of them is initialized
' here, so each starts at its type's default until assigned. Five constants fix the manual
' numbering from 0 to 4.
Imports System.Windows.Forms
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives every module in the same assembly access to these controls, not only FormMain.
    ''' WithEvents turns each field into a wrapper that, on assignment, removes Handles-clause
    ''' handlers from the previous control and adds them to the new one, so assigning Nothing
    ''' quietly disconnects them.
    ''' </summary>
    Friend WithEvents Button_create_ODF As System.Windows.Forms.Button
    Friend WithEvents PanelRank As System.Windows.Forms.Panel
    Friend WithEvents Button_Save_ODF As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These radio buttons and RadioButtonChoir further down give five manual choices. WinForms
    ''' keeps only one RadioButton checked among siblings of the same parent container, so whether
    ''' they exclude each other depends on the panel they sit in, not on this declaration.
    ''' </summary>
    Friend WithEvents RadioButtonSwell As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonGreat As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPositive As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPedal As System.Windows.Forms.RadioButton
    Friend WithEvents PanelConsole As System.Windows.Forms.Panel
    ''' <summary>
    ''' There is one Add checkbox per manual, with CheckBox_Add_Choir below. Each reports its state
    ''' through Checked or CheckState, independently of the others.
    ''' </summary>
    Friend WithEvents CheckBox_Add_Swell As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Add_Pedal As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Add_Positive As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Add_Great As System.Windows.Forms.CheckBox
    Friend WithEvents PanelParamStop As System.Windows.Forms.Panel
    Friend WithEvents LabelEditedStop As System.Windows.Forms.Label
    Friend WithEvents Labelvolume36 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TrackBar's Value is always an Integer between its Minimum and Maximum, so anything derived
    ''' from it moves in whole steps. Setting Value outside that range from code throws an
    ''' exception.
    ''' </summary>
    Friend WithEvents TrackBarVolume36 As System.Windows.Forms.TrackBar
    Friend WithEvents LabelVolume96 As System.Windows.Forms.Label
    Friend WithEvents TrackBarVolume96 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarReverb As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelReverb As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Pitch arrives as free text: Text is a String that may be empty or non-numeric, so reading it
    ''' as a number needs parsing, and parsing can fail on such input.
    ''' </summary>
    Friend WithEvents TextBoxPitch36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPitch96 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TrackBarTuningError As System.Windows.Forms.TrackBar
    Friend WithEvents LabelTuningError As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' There is one key text box per manual (Swell, Pedal, Great and Posit here, Choir below), and
    ''' each holds a String, just like the pitch boxes.
    ''' </summary>
    Friend WithEvents TextBoxKeySwell As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKeyPedal As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKeyGreat As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKeyPosit As System.Windows.Forms.TextBox
    Friend WithEvents Button_Edit_ODF As System.Windows.Forms.Button
    ''' <summary>
    ''' The dialogs are components, not visible controls. ShowDialog returns a DialogResult, and the
    ''' chosen path is read from SelectedPath for the folder browser or from FileName for the file
    ''' dialogs.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menu_Files As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenPersonalTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenDefaultTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSampleSet As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox such as this one changes only its own Checked value when clicked, and raises
    ''' CheckedChanged for any Handles-clause handler.
    ''' </summary>
    Friend WithEvents CheckBoxMediumRelease As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxKeyChoir As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Add_Choir As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonChoir As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These are the four transpose radio buttons, suffixed 0, 3, 5 and 7, and they are grouped
    ''' like the manual buttons by their parent container.
    ''' </summary>
    Friend WithEvents RadioButtonTranspo0 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelTranspo As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonTranspo3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTranspo5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTranspo7 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxDisplayedName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxIsEnclosed As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEnclosure As System.Windows.Forms.Label
    Friend WithEvents menu_Organs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Save_Custom_Organ_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Load_Custom_Organ_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents PanelSamples As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPatternName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Menu_Options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAllSwellEnclosed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAllPositiveEnclosed As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Coupler checkboxes are declared out of numeric order (22 before 21, 29 before 27 and 28),
    ''' but every number from 01 to 33 has exactly one field. Declaration order has no effect on
    ''' layout, tab order or behaviour.
    ''' </summary>
    Friend WithEvents CheckBoxCoupler01 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler02 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler03 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler04 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler05 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler06 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler07 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler08 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler09 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler22 As System.Windows.Forms.CheckBox
    Friend WithEvents PanelCouplers As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxCoupler21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler23 As System.Windows.Forms.CheckBox
    Friend WithEvents menuAllChoirEnclosed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuStrongWindFlow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateIniFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a second, independent folder dialog. Each FolderBrowserDialog instance keeps its own
    ''' SelectedPath between calls, so the two do not share a last-used folder.
    ''' </summary>
    Friend WithEvents FolderBrowserSampleSet As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CheckBoxCoupler25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler29 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTremulant As System.Windows.Forms.Label
    ''' <summary>
    ''' The cb07 to cb19 fields and the later CB49 to CB80 fields are Label controls despite the
    ''' prefix, so they have no Checked state. Visual Basic is case-insensitive, so cb56 and CB56
    ''' would be the same identifier.
    ''' </summary>
    Friend WithEvents cb19 As System.Windows.Forms.Label
    Friend WithEvents cb18 As System.Windows.Forms.Label
    Friend WithEvents cb17 As System.Windows.Forms.Label
    Friend WithEvents cb16 As System.Windows.Forms.Label
    Friend WithEvents cb15 As System.Windows.Forms.Label
    Friend WithEvents cb14 As System.Windows.Forms.Label
    Friend WithEvents cb13 As System.Windows.Forms.Label
    Friend WithEvents cb12 As System.Windows.Forms.Label
    Friend WithEvents cb11 As System.Windows.Forms.Label
    Friend WithEvents cb10 As System.Windows.Forms.Label
    Friend WithEvents cb09 As System.Windows.Forms.Label
    Friend WithEvents cb08 As System.Windows.Forms.Label
    Friend WithEvents cb07 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCoupler30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler27 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTremDepth As System.Windows.Forms.Label
    Friend WithEvents TrackBarTremulantDepth As System.Windows.Forms.TrackBar
    Friend WithEvents LabelRam As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutFENVEREXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSoundActivated As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhereAreYourPathsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' There are five background PictureBoxes, the fifth declared further down. backImgObj below
    ''' has the same type, so it can hold a reference to any one of them.
    ''' </summary>
    Friend WithEvents PictureBoxBkGrnd1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBkGrnd2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBkGrnd3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBkGrnd4 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuOpenFenverexExtendedTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBoxOrganName As System.Windows.Forms.TextBox
    Friend WithEvents Menu_Parameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YIntervalBeetwenDrawstopsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' knob_Y_Gap below is the field whose name matches these three gap items. It is typed Object,
    ''' so whatever value is stored there is handled late-bound.
    ''' </summary>
    Friend WithEvents MenuYGap10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuYGap20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuYGap30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxBkGrnd5 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuDrawstopStyle As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each ToolStripMenuItem raises Click, which reaches its handler through this WithEvents
    ''' field. Its Checked property is a Boolean that can show the current choice.
    ''' </summary>
    Friend WithEvents WhiteSmallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WhiteLargeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WoodSmallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WoodLargeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHowToStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAboutUniqueID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEnclosedManuals As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTrebleAndBassPitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPipesLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxIsPercussive As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSaveCOD As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSelectUnselectAStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuMixingStopsFromDifferentSamplesets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxCoupler31 As System.Windows.Forms.CheckBox
    Friend WithEvents CB53 As System.Windows.Forms.Label
    Friend WithEvents CB52 As System.Windows.Forms.Label
    Friend WithEvents CB51 As System.Windows.Forms.Label
    Friend WithEvents CB50 As System.Windows.Forms.Label
    Friend WithEvents CB49 As System.Windows.Forms.Label
    Friend WithEvents cb56 As System.Windows.Forms.Label
    Friend WithEvents CB55 As System.Windows.Forms.Label
    Friend WithEvents CB54 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCoupler32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCoupler33 As System.Windows.Forms.CheckBox
    Friend WithEvents CB60 As System.Windows.Forms.Label
    Friend WithEvents CB59 As System.Windows.Forms.Label
    Friend WithEvents CB58 As System.Windows.Forms.Label
    Friend WithEvents CB57 As System.Windows.Forms.Label
    Friend WithEvents CB70 As System.Windows.Forms.Label
    Friend WithEvents CB69 As System.Windows.Forms.Label
    Friend WithEvents CB68 As System.Windows.Forms.Label
    Friend WithEvents CB67 As System.Windows.Forms.Label
    Friend WithEvents CB66 As System.Windows.Forms.Label
    Friend WithEvents CB65 As System.Windows.Forms.Label
    Friend WithEvents CB64 As System.Windows.Forms.Label
    Friend WithEvents CB63 As System.Windows.Forms.Label
    Friend WithEvents CB62 As System.Windows.Forms.Label
    Friend WithEvents CB61 As System.Windows.Forms.Label
    Friend WithEvents CB80 As System.Windows.Forms.Label
    Friend WithEvents CB79 As System.Windows.Forms.Label
    Friend WithEvents CB78 As System.Windows.Forms.Label
    Friend WithEvents CB77 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonGenButtonID24 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBoxDivRect As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDivRound As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButtonDivRoundID28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDivRect As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxGenX As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxGenY As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxLabel01 As System.Windows.Forms.PictureBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxLabel As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLabel03 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The tremulant choices are six radio buttons, counting RadioButtonNoTremulant, and they
    ''' follow the same container rule for exclusivity.
    ''' </summary>
    Friend WithEvents RadioButtonTremGambe8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTremFlute8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTremPiccolo2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTremSalicet4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTremTrumpet8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNoTremulant As System.Windows.Forms.RadioButton
    Friend WithEvents LabelActiveRank As System.Windows.Forms.Label
    Friend WithEvents LabelActiveManual As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAllSwellWithTremulant As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal that the control keeps within Minimum and Maximum for user
    ''' input. Assigning an out-of-range Value from code throws ArgumentOutOfRangeException instead.
    ''' </summary>
    Friend WithEvents NumericTruncation As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LabelTruncation As System.Windows.Forms.Label
    Friend WithEvents LabelTreebleVolume As System.Windows.Forms.Label
    Friend WithEvents LabelBassVolume As System.Windows.Forms.Label

    ''' <summary>
    ''' author is typed Object, so members used on it are resolved at run time, and a misspelled
    ''' member fails only when that line executes.
    ''' </summary>
    Public author As Object
    Public version As String
    Public alea As Integer
    ''' <summary>
    ''' This field has no As clause, so it is Object, and that form compiles only with Option Strict
    ''' Off. The same holds for msgBuffer, msgText, knob_Y_Gap, ODF_Path, ODF_Name, iniFile and the
    ''' untyped arrays below.
    ''' </summary>
    Public stopCode
    ''' <summary>
    ''' Being Const, the value 2000 is fixed at compile time, shared by every instance, and cannot
    ''' be assigned.
    ''' </summary>
    Public Const manualBasicCode As Integer = 2000

    ''' <summary>
    ''' String fields start as Nothing until assigned, so calling a member such as Length on
    ''' ODF_Buffer before its first assignment throws NullReferenceException.
    ''' </summary>
    Public ODF_Buffer As String
    Public msgBuffer
    Public msgText
    Public soundOn As Boolean
    Public soundFile As String
    ''' <summary>
    ''' PictureBox is a class, so assigning a control here shares that same control rather than
    ''' copying it. The field stays Nothing until then.
    ''' </summary>
    Public defaultButton As PictureBox

    Public prefSampleSetFolder As String
    Public prefCustomOrganFolder As String

    Public knob_Y_Gap
    Public ODF_Path
    Public ODF_Name

    ''' <summary>
    ''' The manual constants run from 0 to 4 with no gaps. An array indexed by them needs an upper
    ''' bound of 4, which gives five slots, and For m = Pedal To choir visits all of them.
    ''' </summary>
    Public Const Pedal As Integer = 0
    Public Const Great As Integer = 1
    Public Const Swell As Integer = 2
    Public Const Positive As Integer = 3
    Public Const choir As Integer = 4
    Public patternName As String
    ''' <summary>
    ''' The As Object clause covers both names, so activeManual and activeRank are Object. Comparing
    ''' either with the Integer constants above goes through a late-bound conversion at run time.
    ''' </summary>
    Public activeManual, activeRank As Object
    Public requiredCount As Integer

    ''' <summary>
    ''' The six package and supplier arrays are declared but not created, so each is Nothing until
    ''' New or ReDim allocates it. PackageID holds Long, SupplierID Integer, packageName String, and
    ''' the three untyped ones are Object arrays.
    ''' </summary>
    Public PackageID As Long()
    Public packageName As String()
    Public packageShortName()
    Public SupplierID As Integer()
    Public SupplierName()
    Public MinimumVersion()

    ''' <summary>
    ''' As Integer applies to both screenW and screenH, and both are 0 until assigned.
    ''' </summary>
    Public screenW, screenH As Integer
    Public uniqueID As Integer

    Public infosTxt As String
    Public backImgObj As PictureBox
    ''' <summary>
    ''' These counts start at 0. Integer division with \ by a zero divisor throws
    ''' DivideByZeroException, while / converts to Double and gives infinity instead. For example, 7
    ''' \ 0 throws, but 7 / 0 returns Infinity.
    ''' </summary>
    Public bkGroundStyle As Integer
    Public rankcount As Integer
    Public MaxRanksPerCol As Integer
    Public nbrRankInTheSet As Integer
    ''' <summary>
    ''' stopTremulantAmp is a two-dimensional Integer array with no bounds yet. ReDim Preserve can
    ''' later resize only its last dimension.
    ''' </summary>
    Public stopTremulantAmp(,) As Integer
    Public couplerCount As Integer
    Public totalStopsCount As Integer
    Public iniFile
    Public requiredPattern As String


    ''' <summary>
    ''' These path strings are Nothing until assigned, like the other String fields.
    ''' </summary>
    Public iSetFolder As String
    Public iRankFolder As String
    Public iFolder As String
    Public iFile As String
    Public iRequiredFile As String

    ''' <summary>
    ''' The two counters are Integers starting at 0.
    ''' </summary>
    Public iSetCounter As Integer
    Public iRankCounter As Integer

    ''' <summary>
    ''' cbColor is an unallocated Color array. Color is a structure, so once the array is allocated
    ''' each element starts as Color.Empty rather than Nothing.
    ''' </summary>
    Public cbColor() As System.Drawing.Color
    ''' <summary>
    ''' Point and Size are structures, so members of these fields change in place. For example, loc
    ''' = New Point(10, 20) followed by loc.X = 5 leaves loc at (5, 20). Copying loc or siz into
    ''' another variable gives an independent value.
    ''' </summary>
    Public loc As System.Drawing.Point
    Public siz As System.Drawing.Size

End Class
