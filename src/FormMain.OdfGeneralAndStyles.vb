' Builds parts of an XML organ definition by appending text fragments to FormODF.RTB.Text, one
' method per block. Values come from form controls (TextBoxOrganName), form fields (uniqueID,
' screenW, screenH) and the shared structures object (console layout, background image, button
' styles, page flags, the registred flag). Some blocks are written line by line in code and others
' are copied verbatim from My.Resources strings. None of these methods clears the text box, so the
' output order is exactly the order in which callers invoke them, and a caller wanting a single
' file has to start from empty text.
Imports System.Xml

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Writes the one _general object, wrapped in its own ObjectList, with Sys_ObjectID fixed at 1.
    ''' Each line does Text += …, which rebuilds the whole box text on every append, so the work
    ''' grows with the length already written.
    ''' </summary>
    Private Sub write_general()

        ' Reused for all four page flags; each is set to "Y" or "N" just before its element is
        ' written.
        Dim allowPage As String
        FormODF.RTB.Text += vbLf & "<ObjectList ObjectType = ""_general"">"
        FormODF.RTB.Text += vbLf & "<_general>"
        FormODF.RTB.Text += vbLf & "<Sys_ObjectID>1</Sys_ObjectID>"

        ' uniqueID goes in as it stands, unlike the three name fields below, which pass through
        ' SecurityElement.Escape.
        FormODF.RTB.Text += vbLf & "<UniqueOrganID>" & uniqueID & "</UniqueOrganID>"

        ' Only Name gets the fixed suffix; ShortName and the definition file name take the organ
        ' name text alone, escaped for XML (an "&" or "<" in the name stays text).
        FormODF.RTB.Text += vbLf & "<Name>" & Security.SecurityElement.Escape(TextBoxOrganName.Text) & " [Make Your Custom Organ]</Name>"
        FormODF.RTB.Text += vbLf & "<ShortName>" & Security.SecurityElement.Escape(TextBoxOrganName.Text) & "</ShortName>"

        FormODF.RTB.Text += vbLf & "<OrganDefinitionFilenameExcludingExtension>" & Security.SecurityElement.Escape(TextBoxOrganName.Text) & "</OrganDefinitionFilenameExcludingExtension>"

        ' These codes, the package ID and the info file name are fixed literals written whatever
        ' the form state.
        FormODF.RTB.Text += vbLf & "<CurrentHauptwerkVersion>4</CurrentHauptwerkVersion>"
        FormODF.RTB.Text += vbLf & "<SampleRateCode>2</SampleRateCode>"
        FormODF.RTB.Text += vbLf & "<VisualAppearanceCode>1</VisualAppearanceCode>"
        FormODF.RTB.Text += vbLf & "<CustomOrganInfo_InstallationPackageID>1154</CustomOrganInfo_InstallationPackageID>"
        FormODF.RTB.Text += vbLf & "<CustomOrganInfo_InfoFilename>infos.pdf</CustomOrganInfo_InfoFilename>"

        ' Console size in pixels comes from screenW and screenH.
        FormODF.RTB.Text += vbLf & "<CustomDisplay_ConsoleWidthPixels>" & screenW & "</CustomDisplay_ConsoleWidthPixels>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay_ConsoleHeightPixels>" & screenH & "</CustomDisplay_ConsoleHeightPixels>"

        ' Each flag maps True to "Y" and anything else to "N", e.g. allowControlPage False gives
        ' <CustomDisplay_EnableStdPages_Controls>N</…>.
        If structures.allowControlPage = True Then allowPage = "Y" Else allowPage = "N"
        FormODF.RTB.Text += vbLf & "<CustomDisplay_EnableStdPages_Controls>" & allowPage & "</CustomDisplay_EnableStdPages_Controls>"

        If structures.allowKeyboardPage = True Then allowPage = "Y" Else allowPage = "N"
        FormODF.RTB.Text += vbLf & "<CustomDisplay_EnableStdPages_Keyboards>" & allowPage & "</CustomDisplay_EnableStdPages_Keyboards>"

        If structures.allowWindPage = True Then allowPage = "Y" Else allowPage = "N"
        FormODF.RTB.Text += vbLf & "<CustomDisplay_EnableStdPages_Wind>" & allowPage & "</CustomDisplay_EnableStdPages_Wind>"

        If structures.allowEnclosurePage = True Then allowPage = "Y" Else allowPage = "N"
        FormODF.RTB.Text += vbLf & "<CustomDisplay_EnableStdPages_Enclosures>" & allowPage & "</CustomDisplay_EnableStdPages_Enclosures>"

        ' Default page 1 matches the single page that write_custom_display_page emits with
        ' DisplayPageID 1.
        FormODF.RTB.Text += vbLf & "<CustomDisplay_DefaultDisplayPageID>1</CustomDisplay_DefaultDisplayPageID>"

        ' The count is written before the branch, so with no generals it appears as 0 and the
        ' branch below leaves the other piston fields empty.
        FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_NumberDisplayed>" & structures.console.nbrOfGenerals & "</CustomDisplay1_Generals_NumberDisplayed>"

        ' GENERAL OPTIONS
        If structures.console.nbrOfGenerals > 0 Then
            ' With at least one general, the pistons, Cancel and Set all go on page 1 and share
            ' generalStyle as their style ID.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_DisplayPageID>1</CustomDisplay1_Generals_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_ControlStyleID>" & structures.console.generalStyle & "</CustomDisplay1_Generals_ControlStyleID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_FirstDisplayedPistonPos_X>" & structures.console.generalsPosX & "</CustomDisplay1_Generals_FirstDisplayedPistonPos_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_FirstDisplayedPistonPos_Y>" & structures.console.generalsPosY & "</CustomDisplay1_Generals_FirstDisplayedPistonPos_Y>"
            ' First and last pistons share generalsPosY, so the row is horizontal, running from
            ' generalsPosX to generalsPosX2.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_LastDisplayedPistonPos_X>" & structures.console.generalsPosX2 & "</CustomDisplay1_Generals_LastDisplayedPistonPos_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_LastDisplayedPistonPos_Y>" & structures.console.generalsPosY & "</CustomDisplay1_Generals_LastDisplayedPistonPos_Y>"
            ' Cancel
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_DisplayPageID>1</CustomDisplay1_GeneralCancel_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_Text>C</CustomDisplay1_GeneralCancel_Text>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_ControlStyleID>" & structures.console.generalStyle & "</CustomDisplay1_GeneralCancel_ControlStyleID>"
            ' In VB, + binds tighter than &, so the sum is computed before it is concatenated. For
            ' example, a generalsPosX2 of 600 writes 640, putting Cancel 40 pixels to the right of
            ' the last piston.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_PosPixels_X>" & structures.console.generalsPosX2 + 40 & "</CustomDisplay1_GeneralCancel_PosPixels_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_PosPixels_Y>" & structures.console.generalsPosY & "</CustomDisplay1_GeneralCancel_PosPixels_Y>"
            ' Setter Switch
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_DisplayPageID>1</CustomDisplay1_SetterSwitch_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_Text>Set</CustomDisplay1_SetterSwitch_Text>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_ControlStyleID>" & structures.console.generalStyle & "</CustomDisplay1_SetterSwitch_ControlStyleID>"
            ' Set always sits at X 30, on the same Y as the piston row.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_PosPixels_X>30</CustomDisplay1_SetterSwitch_PosPixels_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_PosPixels_Y>" & structures.console.generalsPosY & "</CustomDisplay1_SetterSwitch_PosPixels_Y>"

        Else
            ' With no generals, the piston fields are written empty, but Cancel and Set are still
            ' placed on page 1 with the same style ID.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_DisplayPageID></CustomDisplay1_Generals_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_ControlStyleID></CustomDisplay1_Generals_ControlStyleID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_FirstDisplayedPistonPos_X></CustomDisplay1_Generals_FirstDisplayedPistonPos_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_FirstDisplayedPistonPos_Y></CustomDisplay1_Generals_FirstDisplayedPistonPos_Y>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_LastDisplayedPistonPos_X></CustomDisplay1_Generals_LastDisplayedPistonPos_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_Generals_LastDisplayedPistonPos_Y></CustomDisplay1_Generals_LastDisplayedPistonPos_Y>"
            ' Cancel
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_DisplayPageID>1</CustomDisplay1_GeneralCancel_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_Text>C</CustomDisplay1_GeneralCancel_Text>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_ControlStyleID>" & structures.console.generalStyle & "</CustomDisplay1_GeneralCancel_ControlStyleID>"
            ' Here the offset starts from generalsPosX rather than generalsPosX2. A generalsPosX
            ' of 100 gives a Cancel X of 140.
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_PosPixels_X>" & structures.console.generalsPosX + 40 & "</CustomDisplay1_GeneralCancel_PosPixels_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_GeneralCancel_PosPixels_Y>" & structures.console.generalsPosY & "</CustomDisplay1_GeneralCancel_PosPixels_Y>"
            ' Setter Switch
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_DisplayPageID>1</CustomDisplay1_SetterSwitch_DisplayPageID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_Text>Set</CustomDisplay1_SetterSwitch_Text>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_ControlStyleID>" & structures.console.generalStyle & "</CustomDisplay1_SetterSwitch_ControlStyleID>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_PosPixels_X>30</CustomDisplay1_SetterSwitch_PosPixels_X>"
            FormODF.RTB.Text += vbLf & "<CustomDisplay1_SetterSwitch_PosPixels_Y>" & structures.console.generalsPosY & "</CustomDisplay1_SetterSwitch_PosPixels_Y>"
        End If
        ' TUTTI GENERAL OPTIONS
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_DisplayPageID></CustomDisplay2_Generals_DisplayPageID>"
        ' The second display's generals, Cancel and Set fields are always written blank or 0,
        ' independent of structures.
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_NumberDisplayed>0</CustomDisplay2_Generals_NumberDisplayed>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_ControlStyleID></CustomDisplay2_Generals_ControlStyleID>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_FirstDisplayedPistonPos_X>0</CustomDisplay2_Generals_FirstDisplayedPistonPos_X>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_FirstDisplayedPistonPos_Y>0</CustomDisplay2_Generals_FirstDisplayedPistonPos_Y>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_LastDisplayedPistonPos_X>0</CustomDisplay2_Generals_LastDisplayedPistonPos_X>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_Generals_LastDisplayedPistonPos_Y>0</CustomDisplay2_Generals_LastDisplayedPistonPos_Y>"

        ' Cancel
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_GeneralCancel_DisplayPageID></CustomDisplay2_GeneralCancel_DisplayPageID>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_GeneralCancel_Text></CustomDisplay2_GeneralCancel_Text>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_GeneralCancel_ControlStyleID></CustomDisplay2_GeneralCancel_ControlStyleID>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_GeneralCancel_PosPixels_X>0</CustomDisplay2_GeneralCancel_PosPixels_X>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_GeneralCancel_PosPixels_Y>0</CustomDisplay2_GeneralCancel_PosPixels_Y>"
        ' Setter Switch
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_SetterSwitch_DisplayPageID></CustomDisplay2_SetterSwitch_DisplayPageID>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_SetterSwitch_Text></CustomDisplay2_SetterSwitch_Text>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_SetterSwitch_ControlStyleID></CustomDisplay2_SetterSwitch_ControlStyleID>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_SetterSwitch_PosPixels_X>0</CustomDisplay2_SetterSwitch_PosPixels_X>"
        FormODF.RTB.Text += vbLf & "<CustomDisplay2_SetterSwitch_PosPixels_Y>0</CustomDisplay2_SetterSwitch_PosPixels_Y>"


        ' Closes the _general element and its ObjectList. The two CRLF pairs then separate this
        ' block from the next, while lines inside the block use a bare LF.
        FormODF.RTB.Text += vbLf & "</_general>"
        FormODF.RTB.Text += vbLf & "</ObjectList>"
        FormODF.RTB.Text += vbCrLf & vbCrLf

    End Sub

    ''' <summary>
    ''' Writes the single custom display page, ID 1 and named Console, whose ID the _general block
    ''' refers to as the default page and as the page for generals, Cancel and Set.
    ''' </summary>
    Private Sub write_custom_display_page()
        FormODF.RTB.Text += vbLf & "<ObjectList ObjectType=""customdisplaypage"">"
        FormODF.RTB.Text += vbLf & "<customdisplaypage>"
        FormODF.RTB.Text += vbLf & "<DisplayPageID>1</DisplayPageID>"
        FormODF.RTB.Text += vbLf & "<Name>Console</Name>"
        ' Folder and name are joined with no separator added, so any path separator has to already
        ' be at the end of customImage.folder.
        FormODF.RTB.Text += vbLf & "<BackgroundImageFilename>" & structures.customImage.folder & structures.customImage.name & "</BackgroundImageFilename>"
        ' The value of customImage.required is written as the package ID for the background image.
        FormODF.RTB.Text += vbLf & "<BackgroundImageFileInstallationPackageID>" & structures.customImage.required & "</BackgroundImageFileInstallationPackageID>"
        FormODF.RTB.Text += vbLf & "</customdisplaypage>"
        FormODF.RTB.Text += vbLf & "</ObjectList>"
        FormODF.RTB.Text += vbCrLf & vbCrLf
    End Sub

    ''' <summary>
    ''' Writes one customdisplaycontrolstyle element with ControlStyleID fixed at 2, whatever idx
    ''' is. idx only chooses which customButton entry supplies the sizes, images, colours and text
    ''' box. Unlike the methods above, it writes no ObjectList wrapper and ends with a single CRLF.
    ''' </summary>
    Private Sub write_custom_display_control_ID_2(ByVal idx As Integer)
        FormODF.RTB.Text += vbLf & "<customdisplaycontrolstyle>"
        FormODF.RTB.Text += vbLf & "<ControlStyleID>2</ControlStyleID>"
        FormODF.RTB.Text += vbLf & "<!--switches des registres-->"
        FormODF.RTB.Text += vbLf & "<Name>Button002 Drawstops</Name>"
        FormODF.RTB.Text += vbLf & "<ImageFileInstallationPackageID>000001</ImageFileInstallationPackageID>"
        FormODF.RTB.Text += vbLf & "<ClickableAreaPosPixelsRelativeToTopLeftOfControl_LeftX>0</ClickableAreaPosPixelsRelativeToTopLeftOfControl_LeftX>"
        FormODF.RTB.Text += vbLf & "<ClickableAreaPosPixelsRelativeToTopLeftOfControl_TopY>0</ClickableAreaPosPixelsRelativeToTopLeftOfControl_TopY>"
        ' The clickable area runs from the control's top-left corner to w,h. A button with w 60
        ' and h 30 is clickable over its whole 60×30 box.
        FormODF.RTB.Text += vbLf & "<ClickableAreaPosPixelsRelativeToTopLeftOfControl_RightX>" & structures.customButton(idx).w & "</ClickableAreaPosPixelsRelativeToTopLeftOfControl_RightX>"
        FormODF.RTB.Text += vbLf & "<ClickableAreaPosPixelsRelativeToTopLeftOfControl_Bottom>" & structures.customButton(idx).h & "</ClickableAreaPosPixelsRelativeToTopLeftOfControl_Bottom>"
        ' The mask and both stage images are file names from customButton, each prefixed with the
        ' same fixed folder path.
        FormODF.RTB.Text += vbLf & "<Image_TransparencyMaskFilename>HauptwerkStandardImages/" & structures.customButton(idx).imgMask & "</Image_TransparencyMaskFilename>"
        ' Two stages are used: stage 00 takes imgOff and stage 01 takes imgOn. Stages 02 to 15 are
        ' still written, but as empty elements.
        FormODF.RTB.Text += vbLf & "<Image_NumberOfStages>2</Image_NumberOfStages>"
        FormODF.RTB.Text += vbLf & "<Image_Stage00_ImageFilename>HauptwerkStandardImages/" & structures.customButton(idx).imgOff & "</Image_Stage00_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage01_ImageFilename>HauptwerkStandardImages/" & structures.customButton(idx).imgOn & "</Image_Stage01_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage02_ImageFilename></Image_Stage02_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage03_ImageFilename></Image_Stage03_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage04_ImageFilename></Image_Stage04_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage05_ImageFilename></Image_Stage05_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage06_ImageFilename></Image_Stage06_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage07_ImageFilename></Image_Stage07_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage08_ImageFilename></Image_Stage08_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage09_ImageFilename></Image_Stage09_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage10_ImageFilename></Image_Stage10_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage11_ImageFilename></Image_Stage11_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage12_ImageFilename></Image_Stage12_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage13_ImageFilename></Image_Stage13_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage14_ImageFilename></Image_Stage14_ImageFilename>"
        FormODF.RTB.Text += vbLf & "<Image_Stage15_ImageFilename></Image_Stage15_ImageFilename>"

        ' texte
        FormODF.RTB.Text += vbLf & "<Text_HasText>Y</Text_HasText>"
        FormODF.RTB.Text += vbLf & "<Text_Font_FaceName>Verdana</Text_Font_FaceName>"
        ' The font face is fixed, and the font height in pixels comes from txtSize.
        FormODF.RTB.Text += vbLf & "<Text_Font_HeightPixels>" & structures.customButton(idx).txtSize & "</Text_Font_HeightPixels>"
        FormODF.RTB.Text += vbLf & "<Text_Font_WeightCode>2</Text_Font_WeightCode>" ' 400 to 1000 = 1=400; 2=700, 3=900
        FormODF.RTB.Text += vbLf & "<Text_Font_IsItalic>N</Text_Font_IsItalic>"
        FormODF.RTB.Text += vbLf & "<Text_Font_IsUnderlined>N</Text_Font_IsUnderlined>"
        ' The text colour comes from the r, g and b fields of the chosen button, each written as
        ' it stands.
        FormODF.RTB.Text += vbLf & "<Text_RGBColour_Red>" & structures.customButton(idx).r & "</Text_RGBColour_Red>"
        FormODF.RTB.Text += vbLf & "<Text_RGBColour_Green>" & structures.customButton(idx).g & "</Text_RGBColour_Green>"
        FormODF.RTB.Text += vbLf & "<Text_RGBColour_Blue>" & structures.customButton(idx).b & "</Text_RGBColour_Blue>"
        ' The text bounding box is given in pixels relative to the image's top-left, taken from
        ' txtLeft, TxtTop, TxtRight and TxtBottom.
        FormODF.RTB.Text += vbLf & "<Text_BoundingBoxPosPixelsRelToTopLeftOfImage_LeftX>" & structures.customButton(idx).txtLeft & "</Text_BoundingBoxPosPixelsRelToTopLeftOfImage_LeftX>"
        FormODF.RTB.Text += vbLf & "<Text_BoundingBoxPosPixelsRelToTopLeftOfImage_TopY>" & structures.customButton(idx).TxtTop & "</Text_BoundingBoxPosPixelsRelToTopLeftOfImage_TopY>"
        FormODF.RTB.Text += vbLf & "<Text_BoundingBoxPosPixelsRelToTopLeftOfImage_RightX>" & structures.customButton(idx).TxtRight & "</Text_BoundingBoxPosPixelsRelToTopLeftOfImage_RightX>"
        FormODF.RTB.Text += vbLf & "<Text_BoundingBoxPosPixelsRelToTopLeftOfImage_Bottom>" & structures.customButton(idx).TxtBottom & "</Text_BoundingBoxPosPixelsRelToTopLeftOfImage_Bottom>"

        FormODF.RTB.Text += vbLf & "</customdisplaycontrolstyle>"
        FormODF.RTB.Text += vbCrLf

    End Sub

    ''' <summary>
    ''' Appends two label definitions straight from resource strings, adding no separator before or
    ''' between them, so any line breaks must be inside the resource text.
    ''' </summary>
    Private Sub write_custom_display_labels()
        FormODF.RTB.Text += My.Resources.label01_ID39
        FormODF.RTB.Text += My.Resources.label03_ID41
    End Sub

    ' TABS
    Private Sub write_custom_display_Tabs()
        ' The base tab definitions are always appended. The two supplement blocks are added only
        ' when structures.registred is True, each preceded by a CRLF.
        FormODF.RTB.Text += My.Resources.definition_des_Tabs
        If structures.registred = True Then
            FormODF.RTB.Text += Chr(13) & Chr(10) & My.Resources.definition_des_Tabs_supplement
            FormODF.RTB.Text += Chr(13) & Chr(10) & My.Resources.button04_supplement
        End If
    End Sub

    ' définition des boutons à 15x15 pixels (Tutti, générals, coupleurs, divisionnaires etc)
    Private Sub write_divisionals_generals_buttons()
        ' Appends the button definitions verbatim from the resource string, with no separator
        ' added before them.
        FormODF.RTB.Text += My.Resources.button03_15x15
    End Sub

End Class
