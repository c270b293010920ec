' Shows the main form's help texts and takes a set of organ parameters into shared form state.
' Each help menu item builds its message from lines joined with vbCrLf, in whichever languages the
' French, Italian and English flags select, and shows it in a message box. The parameter controls
' write straight into shared fields: rank release durations, page flags, grid size, button and
' label styles, the generals' position and the tremulant settings of the active stop. Most
' handlers store on every change of their control, so stored values follow each keystroke or
' click. Leave handlers then clear or clamp whatever is left in a box once focus moves on. The
' duration and tremulant handlers index Rank, stopRank and manual with activeRank and
' activeManual, which must already hold valid indices.
Option Explicit On
Option Infer On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '**********************************    MENUS     *************************

    Private Sub help_AboutOrganUniqueID(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAboutUniqueID.Click
        ' s is typed Object, so each += is late-bound and joins the strings at run time, giving
        ' the same text a String variable would.
        Dim s As Object
        ' The three language flags are tested one after another, not with ElseIf. Each flag that
        ' is set shows its own box in turn, and with no flag set the menu item shows nothing.
        If French Then
            s = "Par défaut le n° ID unique est fixé 890000."
            s += vbCrLf & "Ne changez pas ce n°, sauf si vous avez bati un très bel orgue que vous comptez utiliser régulièrement."
            s += vbCrLf & "Parce que si vous créez beaucoup d'orgues avec des n° differents numbers, vous allez vite remplir votre disque dur."
            s += vbCrLf & "Vous pouvez sans probleme, créer des orgues ayant le même ID, s'il s'agit seulement d'orgues que vous n'envisagez pas de conserver."
            s += vbCrLf & "Les numéros permis vont de 890000 à 899999."
            ' With the buttons argument left out, MsgBox shows an OK button only, and the third
            ' argument becomes the box title.
            MsgBox(s, , "A PROPOS DU N° UNIQUE ID")
        End If
        ' Each block starts s again with = rather than +=, so text from a language already shown
        ' never carries into the next box.
        If Italian Then
            s = "Per impostazione base il n° ID unico è fissato a 890000."
            s += vbCrLf & "Non cambiate questo numero, tranne il caso in cui avete un bellissimo organo che intendete utilizzare regolarmente."
            s += vbCrLf & "Perché se si creano molti organi con differenti numeri, si può riempire rapidamente il vostro disco rigido."
            s += vbCrLf & "Si può senza problema, creare degli organi con lo stesso ID, se è un organo che non si intende conservare.."
            s += vbCrLf & "I numeri permessi vanno da 890000 à 899999."
            MsgBox(s, , "A PROPOSITO DI N° ID UNICO")
        End If
        ' English is tested last, so when several flags are set its box comes after the others.
        If English Then
            s = "By default organ unique ID is set to 890000."
            s += vbCrLf & "Do not change this number, unless you have designed a very good organ you want to keep forever."
            s += vbCrLf & "Because, if you create many organs with different numbers, you will very quickly fill your hard disk."
            s += vbCrLf & "It is not a problem, you can store many organs sharing the same number if they are not important"
            ' The 890000 to 899999 range is only text shown to the user; nothing in this handler
            ' reads or checks an ID.
            s += vbCrLf & "Authorized numbers are 890000 to 899999."
            MsgBox(s, , "ABOUT ORGAN UNIQUE ID")
        End If
    End Sub
    ''' <summary>
    ''' Follows the same three-flag pattern as the unique ID help, with s again typed Object.
    ''' </summary>
    Private Sub help_EnclosedManuals(sender As Object, ByVal e As System.EventArgs) Handles MenuEnclosedManuals.Click
        Dim s As Object
        If French Then
            s = "Vous pouvez enfermer dans une boîte d'expression, tout un clavier ou seulement quelques jeux."
            s += vbCrLf & "Pour enfermer un clavier entier, utilisez le menu Options ou cochez ""is enclosed"" pour chaque jeu séparément."
            s += vbCrLf & "Il y a 3 modeles pré-reglés de swell box, le modèle normal est le n° 1."
            s += vbCrLf & "SVP, vérifiez toujours que chaque jeu enfermé utilise un modèle de swellbox égal à 1, 2 ou 3."
            MsgBox(s, , "CLAVIERS ENFERMES")
        End If
        If Italian Then
            s = "Voi potere inserire all'interno di una cassa espressiva, tuttti i registri di una tastiera o solamente una parte di essi."
            s += vbCrLf & "Per rinchiudere una intera tastiera , utilizzate il menù Options O spuntate ""is enclosed"" per ogni registro separatamente."
            s += vbCrLf & "Ci sono 3 modelli preimpostati di swell box, il modello normale è il n° 1."
            s += vbCrLf & "Per favore, verificare sempre che un registro chiuso in cassa espressiva utilizzi un modello di swellbox uguale a 1, 2 o 3."
            MsgBox(s, , "TASTIERE IN CASSA ESPRESIVA")
        End If
        If English Then
            s = "You can enclose any manual, or only enclose some stops."
            s += vbCrLf & "To enclose an entire manual, you can use the menu Options or check ""is enclosed"" for each stop separately."
            s += vbCrLf & "They are 3 preset models of swell box, the normal one is number 1."
            ' The swell box models 1, 2 and 3 named here are advice only; this handler does not
            ' inspect any stop's model.
            s += vbCrLf & "Please check that each enclosed stop has its swellbox model equal to 1, 2 or 3."
            MsgBox(s, , "ENCLOSED MANUALS")
        End If
    End Sub
    ''' <summary>
    ''' Shows pitch advice only; no pitch value is read or limited by this handler.
    ''' </summary>
    Private Sub help_TrebleAndBassPitch(sender As Object, ByVal e As System.EventArgs) Handles MenuTrebleAndBassPitch.Click
        Dim s As Object
        If French Then
            s = "Le Pitch (hauteur du son) est determiné dans le fichier pattern qui décrit chaque jeu d'un sample-set, mais il peut aussi etre changé dans Fenverex."
            s += vbCrLf & "Vous pouvez modifier le Pitch pour accorder un jeu, par exemple quand vous des jeux venant de differents sample-sets."
            s += vbCrLf & "Vous pouvez aussi utiliser Pitch pour creer de nouveaux jeux ,comme des mutations, en transposant. L'unité de Pitch est le cent."
            s += vbCrLf & "En principe, le pitch doit etre le même pour les basses (pitch36) et les notes hautes (pitch96)."
            s += vbCrLf & "Les Radio Boutons sont des valeurs préselectionnées de pitch pour creer des tierces, quintes, octaves etc."
            s += vbCrLf & "Des petites valeurs, comme 8, 9, 10, servent aussi à creer un effet de chorus comme pour la voix celeste."
            s += vbCrLf & "Les valeurs min et max conseillées sont -2400 et + 2400 (- ou + 2 octaves)."
            MsgBox(s, , "TREBLE & BASS PITCH")
        End If
        If Italian Then
            s = "Il Pitch (altezza del suono) viene impostato dentro il file pattern  per ciascun registro di un sample-set, ma può essere altrimenti modoficato dentro a Fenverex."
            s += vbCrLf & "Voi potete modificare il Pitch per accordare un registro, per esempio quando dei registri provengono da differenti sample-sets."
            s += vbCrLf & "Voi potete anche utilizzare il Pitch per creare dei nuovi registri ,come delle mutazioni, nelle trasposizioni. L'unità del Pitch è il cent."
            s += vbCrLf & "In linea di principio, il pitch deve essere lo stesso per le note basse (pitch36) e le note alte (pitch96)."
            s += vbCrLf & "I Radio Boutons sono dei valori preselezionati del pitch per creare delle terze, quinte, ottave etc."
            s += vbCrLf & "Dei piccoli valori, comme 8, 9, 10, servono inoltre per effetti di chorus come per la voce celeste."
            s += vbCrLf & "I valori min et max consigliati sono -2400 et + 2400 (- o + 2 ottave)."
            MsgBox(s, , "PITCH ALTO & BASSO")
        End If
        If English Then
            s = "Pitch is set in the pattern file for each sample-set, but can be edited in Fenverex."
            s += vbCrLf & "You can use Pitch to tune a stop, for example when you mix stops from different sample-sets."
            s += vbCrLf & "You can use Pitch to create new stops , as mutations, by transposing. Pitch unit is the cent."
            s += vbCrLf & "Normally, the pitch value must be the same for the bass and hight notes."
            s += vbCrLf & "The Transpose Radio Buttons use preset values of the pitch to create 3rd, 5th, octave etc."
            s += vbCrLf & "Small values, like 8, 9, 10, are used to create a chorus effect like voix celeste."
            ' 1200 cents make one octave, so the advised bounds of -2400 and +2400 cents are two
            ' octaves down and up.
            s += vbCrLf & "Suggested min and max values are -2400 and + 2400 (- or + 2 octaves)."
            MsgBox(s, , "TREBLE & BASS PITCH")
        End If
    End Sub
    ''' <summary>
    ''' The six layout cases are numbered 1 to 6 in the same order in all three languages.
    ''' </summary>
    Private Sub help_PipesLayout(sender As Object, ByVal e As System.EventArgs) Handles MenuPipesLayout.Click
        Dim s As Object
        If French Then
            ' Every case after the first is appended behind vbCrLf, so the box shows one case per
            ' line.
            s = "Case 1 : Division selon Ut,Ut# ,Ut à gauche, basses aux extrémités"
            s += vbCrLf & "Case 2 : Division selon Ut,Ut# ,Ut à droite, basses aux extrémités"
            s += vbCrLf & "Case 3 : Division selon Ut,Ut# ,Ut à gauche, basses au centre"
            s += vbCrLf & "Case 4 : Division selon Ut,Ut# ,Ut à droite, basses au centre"
            s += vbCrLf & "Case 5 : Lineaire, basses à gauche"
            s += vbCrLf & "Case 6 : Linéaire, basses à droite"
            MsgBox(s, , "DISPOSITION DES TUYAUX")
        End If
        If Italian Then
            s = "Caso 1 : Divisione secondo C, C#, C a sinistra estremità bassa"
            s += vbCrLf & "Caso 2 : Divisione secondo C, C#, C a destra estremità bassa"
            s += vbCrLf & "Caso 3 : Divisione secondo C, C#, C a sinistra al centro in basso"
            s += vbCrLf & "Caso 4 : Divisione secondo C, C#, C a destra al centro in basso"
            s += vbCrLf & "Caso 5 : Lineare, in basso a sinistra"
            s += vbCrLf & "Caso 6 : Lineare, in basso a destra"
            MsgBox(s, , "DISPOSIZIONE DELLE CANNE")
        End If
        If English Then
            s = "Case 1 : C,C# divided,C left, bass outermost"
            s += vbCrLf & "Case 2 : C,C# divided,C right, bass outermost"
            s += vbCrLf & "Case 3 : C,C# divided,C left, bass innermost"
            s += vbCrLf & "Case 4 : C,C# divided,C right, bass innermost"
            s += vbCrLf & "Case 5 : Linear, bass on the left"
            s += vbCrLf & "Case 6 : Linear, bass on the right"
            MsgBox(s, , "PIPES LAYOUT")
        End If

    End Sub
    ''' <summary>
    ''' Here s is a String, and each text begins with vbCrLf, so the box opens with an empty line
    ''' before the two instructions.
    ''' </summary>
    Private Sub help_SelectUnselectAStop(sender As Object, ByVal e As System.EventArgs) Handles MenuSelectUnselectAStop.Click
        Dim s As String
        If French Then
            s = vbCrLf & "Pour ajouter un jeu à un clavier : click gauche"
            s += vbCrLf & "Pour enlever un jeu : click droit"
            MsgBox(s, , "AJOUTER / ENLEVER UN JEU")
        End If
        If Italian Then
            s = vbCrLf & "Per aggiungere un registro alla tastiera: click pulsante sinistro del mouse"
            s += vbCrLf & "Per rimuovere un registro dalla tastiera: click pulsante destro del mouse"
            MsgBox(s, , "AGGIUNGERE / RIMUOVERE UN REGISTRO")
        End If
        If English Then
            s = vbCrLf & "To set a stop : click left"
            s += vbCrLf & "To remove a stop : click right"
            MsgBox(s, , "Select /Unselect a stop")
        End If
    End Sub
    ''' <summary>
    ''' Only shows advice on merging Pat files by hand; this handler opens, reads and writes no
    ''' file.
    ''' </summary>
    Private Sub help_MixingStopsFromDifferentSamplesets_Click(sender As Object, e As System.EventArgs) Handles MenuMixingStopsFromDifferentSamplesets.Click
        Dim s As String
        If French Then
            s = vbCrLf & "Pour mélanger 2 ou plusieurs sample-sets vous devez créer un nouveau fichier Pat."
            s += vbCrLf & "Ce fichier Pat réunit en un seul fichier les fichiers Pat des sample-sets requis."
            s += vbCrLf & "Cela se fait facilement avec le bloc-note (notepad) et de simples opérations copier/coller."
            s += vbCrLf & "Il faudra ensuite changer le numéro de certaines sections [Required] et [Rank], car deux sections ne doivent pas avoir le meme nom."
            s += vbCrLf & "L'ordre des sections n'a aucune importance."
            s += vbCrLf & "Si les orgues mixés ne sont pas au même diapason, vous devrez utiliser/ajouter/modifier les parametres Pitch36 et Pitch96."
            s += vbCrLf & "Sinon, l'ajout ou la modification des paramètres de Pich n'est pas nécéssaire."
            s += vbCrLf & "De même, pour équilibrer les niveaux, utilisez si besoin volume36/volume96 (unité= déciBel)."
            MsgBox(s, , "COMBINER DES JEUX DE DIFFERENTS SAMPLE-SETS")
        End If
        If Italian Then
            s = vbCrLf & "Per miscelare due o più sample-sets è necessario creare un nuovo file Pat."
            s += vbCrLf & "questo file Pat riunisce in un unico file Pat i file dei sample-sets richiesti.."
            s += vbCrLf & "Questo viene fatto facilmente con blocco note (notepad) e semplici operazioni di copia / incolla."
            s += vbCrLf & "E' necessasrio modificare il numero delle sezioni [Required] e [Rank], perché le due sezioni non possono avere lo stesso nome."
            s += vbCrLf & "L'ordine delle sezioni non ha alcuna importanza."
            s += vbCrLf & "Se gli organi non sono allo stesso diapason, voi dovete utilizzare/aggiustare/modificare i parametri Pitch36 e Pitch96."
            s += vbCrLf & "altrimenti, l'aggiunta o la modifica delle impostazioni del Pich non è necessario."
            s += vbCrLf & "allo stesso modo, Per bilanciare i livelli, utilizzare se necessario volume36/volume96 (unità = decibel)."
            MsgBox(s, , "COMBINARE DEI REGISTRI DA DIFFERENTI SAMPLE-SETS")
        End If
        If English Then
            s = vbCrLf & "To mix stops from several different sample-sets, you must create a new Pat file."
            s += vbCrLf & "This Pat file merges in a new files the pat files of the required sample-sets. "
            s += vbCrLf & "This is done easily with a text editor (notepad), only using Copy and Paste."
            ' Renumbering [Required] and [Rank] sections is asked of the user so no two sections
            ' in the merged file share a name.
            s += vbCrLf & "Then you will have to change the number of some [Required] and [Rank] sections, because no sections can share the same name."
            s += vbCrLf & "The order of the sections is not important."
            s += vbCrLf & "If the mixed stops are not tuned at the same pitch, use/add/edit the Pitch36 & Pitch96 parameters."
            s += vbCrLf & "Otherwise adding/editing Pitch parameters is not required."
            s += vbCrLf & "To balance amplitude levek, use volume36/volume96 (unit= deciBel.)"
            MsgBox(s, , "MIXING STOPS FROM DIFFERENT SAMPLE-SETS")
        End If
    End Sub
    ''' <summary>
    ''' Explains short, medium and normal release folders, and the maximum note lengths that short
    ''' and medium releases need, which are the values the two duration boxes below store into Rank.
    ''' </summary>
    Private Sub ShortMediumNormalReleaseToolStripMenuItem_Click(sender As Object, ByVal e As System.EventArgs) Handles menuShortMediumNormalRelease.Click
        Dim s As String
        If French Then
            s = "L'attaque, la boucle infinie et le release (relachement) d'une note peuvent être contenus dans un seul fichier."
            s += vbCrLf & "Mais le release normal peut être écrit dans un fichier séparé, un sample-set peut aussi être multi-release."
            s += vbCrLf & "Chaque jeu peut donc avoir un ou plusieurs dossiers pour stocker les releases de ses notes ."
            s += vbCrLf & "On peut avoir ainsi des releases courts pour des notes courtes, des releases moyens pour des notes de durée moyenne"
            s += vbCrLf & "Ces informations doivent être écrites dans le fichier PAT décrivant le sample-set."
            s += vbCrLf & "Si on utilise le short et/ou medium release, il faut aussi indiquer en ms la durée maximum des notes."
            s += vbCrLf & "Les 3 boites à cocher sont en lecture seule, mais les durées short et medium sont changeables dans Fenverex."
            MsgBox(s, , "SHORT, MEDIUM, NORMAL RELEASE")
        End If
        If Italian Then
            s = "L'attacco, il loop infinito e il rilascio (coda finale) di una nota può essere contenuto in un unico file."
            s += vbCrLf & "Ma il rilascio normale può trovarsi in un file separato, un sample-set può anche essere multi-release."
            s += vbCrLf & "Ogni registro può avere una o più cartelle dove contenere i rilasci delle sue note."
            s += vbCrLf & "Si può avere così dei rilasci brevi per brevi note, dei rilasci medi per le note di media durata."
            s += vbCrLf & "Queste informazioni devono essere scritte nel file PAT che descrive il sample-set."
            s += vbCrLf & "Se si utlizza il breve e/o medio rilascio, bisogna altrsì indicare in ms la durata massima delle note."
            s += vbCrLf & "Le tre caselle di controllo sono di sola lettura ma le durate corte o medie sono modificabili in Fenverex."
            MsgBox(s, , "RILASCIO CORTO, MEDIO, NORMALE")
        End If
        If English Then
            s = "The attack, infinite loop and release of a note can be saved in a single udio file."
            s += vbCrLf & "But normal release can be written in a separate file, a sample-set may be also multi-release."
            s += vbCrLf & "So each stop may have several release folders :"
            s += vbCrLf & "a folder for short notes, a folder for medium duration notes, a folder for normal release"
            s += vbCrLf & "Such folders must be indicated in the PAT file describing the sample-set"
            s += vbCrLf & "Select some couplers, but only couplers relative to the manuals you have activated."
            s += vbCrLf & "When short and/or medium release are used, you must give the maximum durations of the notes, in ms.."
            s += vbCrLf & "The 3 check-boxes are read only, but the durations can be edited in Fenverex."
            MsgBox(s, , "SHORT, MEDIUM, NORMAL RELEASE")
        End If
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the box. Text whose leading number falls below 1 or above 1999 is
    ''' wiped.
    ''' </summary>
    Private Sub TextBoxMediumDuration_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMediumDuration.Leave
        Dim i As Integer
        ' An empty box needs no check, since its TextChanged run has already stored an empty
        ' mediumDuration.
        If TextBoxMediumDuration.Text <> "" Then
            ' Val reads only the leading number, so "150ms" gives 150 and "abc" gives 0, which is
            ' then cleared. CInt rounds a decimal, so "12.7" gives 13. A number beyond the Integer
            ' range makes CInt throw.
            i = CInt(Val(TextBoxMediumDuration.Text))
            If i < 1 Or i > 1999 Then
                ' Clearing the text raises TextChanged, and that run is what writes the empty
                ' value into the rank.
                TextBoxMediumDuration.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Text that parses to 0 or to 2000 and more, such as "", "abc" or "25000", empties the rank's
    ''' duration, so the rank holds what the box shows. Rank(activeRank) needs activeRank to
    ''' already hold a valid index.
    ''' </summary>
    Private Sub TextBoxMediumDuration_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxMediumDuration.TextChanged
        Dim i As Integer = CInt(Val(TextBoxMediumDuration.Text))
        ' The ceiling reuses manualBasicCode (2000), so a stored value is 1 to 1999, the same
        ' range the Leave handler keeps. The value is stored on every keystroke. Typing "1500"
        ' stores 1, 15, 150 and then 1500. Typing "25000" stores up to 250, then empties it at
        ' 2500, as Leave empties the box.
        If i > 0 And i < manualBasicCode Then
            ' The rounded integer is stored, not the typed text, so "0150" and "150.2" are both
            ' stored as "150".
            Rank(activeRank).mediumDuration = CStr(i)
        Else
            Rank(activeRank).mediumDuration = ""
        End If
    End Sub
    ''' <summary>
    ''' Follows the medium box's rules: on leaving, text whose leading number is outside 1 to 1999
    ''' is cleared, and the clearing reaches Rank through TextChanged.
    ''' </summary>
    Private Sub TextBoxShortDuration_Leave(sender As Object, e As System.EventArgs) Handles TextBoxShortDuration.Leave
        Dim i As Integer
        ' Empty text is skipped because TextChanged has already emptied the rank's short duration.
        If TextBoxShortDuration.Text <> "" Then
            i = CInt(Val(TextBoxShortDuration.Text))
            If i < 1 Or i > 1999 Then
                TextBoxShortDuration.Text = ""
            End If
        End If
    End Sub
    Private Sub TextBoxShortDuration_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxShortDuration.TextChanged
        ' Stored as the medium duration is, within 1 to 1999 ms.
        Dim i As Integer = CInt(Val(TextBoxShortDuration.Text))
        ' Typing "80" stores "8" and then "80". Typing "0" stores the empty string, since 0 fails
        ' i > 0.
        If i > 0 And i < manualBasicCode Then
            Rank(activeRank).shortDuration = CStr(i)
        Else
            Rank(activeRank).shortDuration = ""
        End If
    End Sub
    ''' <summary>
    ''' Each page check box copies its state into its flag on every change, whether the user or code
    ''' changes the box.
    ''' </summary>
    Private Sub CheckBoxEnclosurePage_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles CheckBoxEnclosurePage.CheckedChanged
        allowEnclosurePage = CheckBoxEnclosurePage.Checked
    End Sub
    Private Sub CheckBoxWindPage_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles CheckBoxWindPage.CheckedChanged
        allowWindPage = CheckBoxWindPage.Checked
    End Sub
    Private Sub CheckBoxKeyboardPage_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKeyboardPage.CheckedChanged
        allowKeyboardPage = CheckBoxKeyboardPage.Checked
    End Sub
    Private Sub CheckBoxControlPage_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles CheckBoxControlPage.CheckedChanged
        allowControlPage = CheckBoxControlPage.Checked
    End Sub
    ''' <summary>
    ''' Scroll fires as the thumb moves, so Grid and the label follow each step.
    ''' </summary>
    Private Sub TrackBarGrid_Scroll(sender As Object, ByVal e As System.EventArgs) Handles TrackBarGrid.Scroll
        ' CShort narrows the track bar's Integer value, so the bar's range must stay within the
        ' Short range or this line throws.
        Grid = CShort(TrackBarGrid.Value)
        ' A value of 12 gives Grid = 12 and the text "12 x 12".
        LabelGrid.Text = Grid.ToString & " x " & Grid.ToString
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when a button loses its check. Without the Checked test, the
    ''' button being unchecked would overwrite the style just chosen with the other button.
    ''' </summary>
    Private Sub RadioButtonButtonID24_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonGenButtonID24.CheckedChanged
        If RadioButtonGenButtonID24.Checked = True Then
            console.generalStyle = 24
        End If
    End Sub
    Private Sub RadioButtontoePISTON_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles RadioButtonGenToePISTON.CheckedChanged
        If RadioButtonGenToePISTON.Checked = True Then
            console.generalStyle = 6
        End If
    End Sub
    ''' <summary>
    ''' Checking the radio button raises its CheckedChanged, so the style is set there, not here.
    ''' Clicking a picture whose button is already checked raises no event and changes nothing.
    ''' </summary>
    Private Sub PictureToePiston_Click(sender As Object, ByVal e As System.EventArgs) Handles PictureBoxToePiston.Click
        RadioButtonGenToePISTON.Checked = True
    End Sub
    Private Sub PictureBoxButtonRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxRound.Click
        RadioButtonGenButtonID24.Checked = True
    End Sub
    Private Sub PictureBoxDivRect_Click(sender As Object, ByVal e As System.EventArgs) Handles PictureBoxDivRect.Click
        RadioButtonDivRect.Checked = True
    End Sub
    Private Sub PictureBoxDivRoundID28_Click(sender As Object, ByVal e As System.EventArgs) Handles PictureBoxDivRound.Click
        RadioButtonDivRoundID28.Checked = True
    End Sub
    ''' <summary>
    ''' divisionalStyle gets 1 or 28 from these two buttons, with the same Checked test as the
    ''' general style buttons.
    ''' </summary>
    Private Sub RadioButtonDivRect_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDivRect.CheckedChanged
        If RadioButtonDivRect.Checked = True Then
            divisionalStyle = 1
        End If
    End Sub
    Private Sub RadioButtonDivRound_CheckedChanged(sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDivRoundID28.CheckedChanged
        If RadioButtonDivRoundID28.Checked = True Then
            divisionalStyle = 28
        End If
    End Sub
    ''' <summary>
    ''' Stored on every keystroke with no bounds. Typing "12" stores 1 and then 12, and text with no
    ''' leading number stores 0.
    ''' </summary>
    Private Sub TextBoxGenX_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxGenX.TextChanged
        console.generalsPosX = CInt(Val(TextBoxGenX.Text))
    End Sub
    ''' <summary>
    ''' On leaving, only values above screenH - 40 are clamped, and the limit is written both into
    ''' generalsPosY and into the box. With screenH = 768 the limit is 728, so 800 becomes 728.
    ''' </summary>
    Private Sub TextBoxGenY_Leave(sender As Object, e As System.EventArgs) Handles TextBoxGenY.Leave
        Dim gy As Double

        gy = Val(TextBoxGenY.Text)
        If gy > screenH - 40 Then
            console.generalsPosY = screenH - 40
            ' Setting the text raises TextChanged, which skips storing because 728 is not below
            ' the limit; the value was already written on the line above.
            TextBoxGenY.Text = CStr(screenH - 40)
        End If
    End Sub
    ''' <summary>
    ''' Each keystroke stores the value only while it is below screenH - 40. With screenH = 768,
    ''' typing 800 stores 8 and 80, keeps 80 when 800 arrives, and Leave then replaces it with 728.
    ''' </summary>
    Private Sub TextBoxGenY_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxGenY.TextChanged
        Dim gy As Double

        gy = Val(TextBoxGenY.Text)
        If gy < screenH - 40 Then
            ' Negative text such as "-50" passes the test and is stored as -50. A decimal is
            ' rounded by CInt, so "100.6" stores 101.
            console.generalsPosY = CInt(Val(TextBoxGenY.Text))
        End If
    End Sub
    ''' <summary>
    ''' Each label picture sets labelstyle directly, and these handlers update no control to show
    ''' which style is chosen.
    ''' </summary>
    Private Sub PictureBoxLabel01_Click(sender As Object, e As System.EventArgs) Handles PictureBoxLabel01.Click
        labelstyle = 39
    End Sub
    Private Sub PictureBoxLabel03_Click(sender As Object, e As System.EventArgs) Handles PictureBoxLabel03.Click
        labelstyle = 41
    End Sub
    Private Sub PictureBoxLabel_Click(sender As Object, e As System.EventArgs) Handles PictureBoxLabel.Click
        labelstyle = 5
    End Sub
    ''' <summary>
    ''' Unlike the style buttons, this handler has no Checked test. It runs both when the button
    ''' gains and when it loses its check, and each run writes model 1 into the active stop.
    ''' </summary>
    Private Sub RadioButtonTremFlute8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTremFlute8.CheckedChanged

        ' The model number depends only on which handler runs: 1, 2, 3 or 4 for the four tremulant
        ' buttons.
        stopRank(activeManual, activeRank).tremulantModel = 1
        ' The stop takes the tremulant ID of its manual, narrowed to Short. An ID outside the
        ' Short range throws. activeManual and activeRank must both be valid indices
        ' for stopRank and manual.
        stopRank(activeManual, activeRank).tremulantID = manual(activeManual).tremID
        ' The label shows the manual's tremulant ID, the same value just copied into the stop.
        LabelTremulant.Text = CStr(manual(activeManual).tremID)
    End Sub
    Private Sub RadioButtonTremGambe8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTremGambe8.CheckedChanged

        ' Model 2 for this button; the ID copy and the label update match the model 1 handler.
        stopRank(activeManual, activeRank).tremulantModel = 2
        stopRank(activeManual, activeRank).tremulantID = manual(activeManual).tremID
        LabelTremulant.Text = CStr(manual(activeManual).tremID)
    End Sub
    Private Sub RadioButtonTremTrumpet8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTremTrumpet8.CheckedChanged

        ' Model 3, with the same writes as the other tremulant buttons.
        stopRank(activeManual, activeRank).tremulantModel = 3
        stopRank(activeManual, activeRank).tremulantID = manual(activeManual).tremID
        LabelTremulant.Text = CStr(manual(activeManual).tremID)
    End Sub
    Private Sub RadioButtonTremSalicet4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTremSalicet4.CheckedChanged

        ' Model 4. Changing how the ID or label is taken means changing all four handlers alike.
        stopRank(activeManual, activeRank).tremulantModel = 4
        stopRank(activeManual, activeRank).tremulantID = manual(activeManual).tremID
        LabelTremulant.Text = CStr(manual(activeManual).tremID)
    End Sub

End Class
