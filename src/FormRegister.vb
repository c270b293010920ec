' Shows the registration state and, for an unregistered copy, lets the user enter a login and
' password that are saved to licenseFile. On load, the label text is chosen from the form's own
' registred field and the module-level language flags French, Italian and English. The register
' button starts as REGISTER, and clicking it then only shows payment instructions. Once both text
' boxes hold long enough entries, either TextChanged handler relabels the button VALIDATE. The
' next click writes the credentials, asks for a restart and disposes the form.
Imports System
Imports System.IO
Public Class FormRegister
    ''' <summary>
    ''' Private to the form, and inside this class it takes precedence over the module-level
    ''' registred of the same name; as a Boolean it starts False.
    ''' </summary>
    Dim registred As Boolean

    Private Sub FormRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts empty so that Label1 is cleared when none of the three language flags is True.
        Dim message As String = ""
        ButtonRegister.BackColor = Color.LightGray
        ' The language blocks below are independent Ifs, and each one rebuilds message from its
        ' first line. When several flags are True, the last one checked (English) supplies the
        ' text.
        If registred = False Then
            If French = True Then
                message = "VOUS UTILISEZ UNE VERSION NON ENREGISTREE DE FENVEREX 2014." & vbCrLf
                message = message & "La version enregistrée vous permet d'utiliser la pluspart de vos sample-sets pour créer des orgues." & vbCrLf
                message = message & "La version non-enregistrée ne permet pas de voir et sauver l'ODF de ces orgues," & vbCrLf
                message = message & "sauf ceux des orgues créés avec les sample-sets FENVEREX ou Ste Anne Moseley." & vbCrLf
                message = message & "pour avoir la version complete vous devez vous enregistrer." & vbCrLf
                message = message & "Vous recevrez alors un login et un code pour enlever les restrictions." & vbCrLf
                message = message & "Utilisateurs enregistrés de Fenverex 2012/2013, vos login et code restent valables, ré-utilisez-les."
            End If
            If Italian = True Then
                message = "VOI UTILIZZATE UNA VERSIONE NON REGISTRATA DI FENVEREX 2014." & vbCrLf
                message = message & "La versione registrata vi permette di utilizzare la magior parte dei vostri sample-sets per creare degli organi." & vbCrLf
                message = message & "La versione non registrata non permette di vedere e salvare l'ODF di questi organi," & vbCrLf
                message = message & "tranne gli organi creati con il sample-set di FENVEREX o Ste Anne  Moseley." & vbCrLf
                message = message & "per avere la versione completa voi dovete registrarlo." & vbCrLf
                message = message & "voi riceverete allora un login e un codice per togliere la restrizione." & vbCrLf
                message = message & "utenti registrati di Fenverex 2012/2013, il vostro codice e login restano validi, riutilizzarli."
            End If
            If English = True Then
                message = "YOU ARE USING AN UNREGISTRED VERSION OF FENVEREX 2014." & vbCrLf
                message = message & "With the registred version, you can create organs with most of your own sample-sets." & vbCrLf
                message = message & "With the unregistred version, you cannot see and save the ODF of these organs." & vbCrLf
                message = message & "So you can only create new organs using FENVEREX's and ST-ANNE sample-set." & vbCrLf
                message = message & "To get the full version, please REGISTER." & vbCrLf
                message = message & "You will receive a login and a password to unlock the limitations of the unregistred version" & vbCrLf
                message = message & "Registerd users of Fenverex 2012/2013, your login and code remain available, use it here again."
            End If
            Label1.Text = message
        ElseIf registred = True Then
            If French = True Then
                Label1.Text = "FENVEREX 2014 VERSION COMPLETE, licenciée à " & licenseUser
            End If
            If Italian = True Then
                Label1.Text = "FENVEREX 2014 VERSIONE COMPLETA, licenziata a " & licenseUser
            End If
            If English = True Then
                Label1.Text = "FENVEREX 2014 VERSION COMPLETE, licenciée à " & licenseUser
            End If
        End If


    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        ' Dispose closes and releases the form without writing anything, so licenseFile is left as
        ' it was.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Two-stage handler keyed on the button caption: while it reads REGISTER, a click only shows
    ''' instructions, and after the TextChanged handlers switch it to VALIDATE, a click saves the
    ''' entered credentials and closes the form.
    ''' </summary>
    Private Sub ButtonRegister_Click(sender As Object, e As EventArgs) Handles ButtonRegister.Click
        Dim sw As StreamWriter
        ' With the default binary string comparison this test is case-sensitive, so any other
        ' caption, including VALIDATE, goes to the save branch.
        If ButtonRegister.Text = "REGISTER" Then
            Dim message As String
            ' Unlike Load, each language block assigns Label1 itself, so with several flags True
            ' the label ends on the last one's text, and with none it keeps its current text.
            If French = True Then
                message = "Vous pouvez vous enregister seulement avec PAYPAL" & vbCrLf
                message = message & "en envoyant 25.00 € vers mon compte Paypal ""seller@payments.example""" & vbCrLf
                message = message & "Vous recevrez par e-mail un login et un mot de passe, dans un délai maximum de 3 jours." & vbCrLf
                message = message & "Remplissez les champs de cette fenetre avec votre login et password" & vbCrLf
                message = message & "Pressez ensuite ""VALIDATE"" de nouveau, puis quittez et relancez FENVEREX 2014." & vbCrLf
                message = message & "Login et Password resteront valables pour les futures mises à jour, jusqu'à la version 2.9," & vbCrLf
                message = message & "sauf si FENVEREX détecte un usage illegal de vos codes strictement personnels." & vbCrLf
                Label1.Text = message
            End If
            If Italian = True Then
                message = "Potete registrarvi solo con PAYPAL" & vbCrLf
                message = message & "inviando 25.00 € sul mio conto Paypal ""seller@payments.example""" & vbCrLf
                message = message & "voi riceverete per e-mail un login e una password, entro un tempo massimo di tre giorni." & vbCrLf
                message = message & "Riempite i campi di questa finestra con il vostro login e password" & vbCrLf
                message = message & "Quindi premere di nuovo "" CONFERMA "", poi chiudere e riavviare FENVEREX 2014" & vbCrLf
                message = message & "Login e password saranno validi anche per i futuri aggiornamenti fino alla versione 2.9 ," & vbCrLf
                message = message & "tranne se FENVEREX rileva un uso illegale dei vostri codici strettamente personali." & vbCrLf
                Label1.Text = message
            End If
            If English = True Then
                message = "You can register only with PAYPAL" & vbCrLf
                message = message & "To register, please send 25.00 € to my Paypal account ""seller@payments.example""" & vbCrLf
                message = message & "You will receive by mail a login and a password. Please allow 2 or 3 days." & vbCrLf
                message = message & "Fill the fields of this windows with your login and password" & vbCrLf
                message = message & "Then press ""VALIDATE"" again, exit and run FENVEREX 2014 again." & vbCrLf
                message = message & "Login and Password will be available for further updates, up to version 2.9," & vbCrLf
                message = message & "unless FENVEREX notices illegal use of your codes." & vbCrLf
                Label1.Text = message
            End If
        Else
            ' This StreamWriter constructor creates licenseFile or overwrites it, so any earlier
            ' login and code are replaced; a path that cannot be opened throws here before
            ' anything is written.
            sw = New StreamWriter(licenseFile)
            ' The login is stored upper-cased on the first line, e.g. "abc123x" becomes "ABC123X".
            sw.WriteLine(TBoxLogin.Text.ToUpper)
            ' Val keeps only the leading numeric part of the password, and that number is written
            ' as text, e.g. "12345678901x" is stored as 12345678901 while a password starting with
            ' a letter is stored as 0.
            sw.WriteLine(Val(TBoxPW.Text))
            ' Close flushes and releases the file before the message box appears, so the data is
            ' on disk even if the user quits at that prompt.
            sw.Close()

            If French = True Then
                MsgBox("SVP FERMEZ ET RELANCEZ FENVEREX")
            End If
            If Italian = True Then
                MsgBox("PER PIACERE CHIUDERE E RIAVVIARE FENVEREX")
            End If
            If English = True Then
                MsgBox("PLEASE CLOSE AND RESTART FENVEREX")
            End If
            ' The form is disposed right after the prompt, so saving again needs a new instance of
            ' the form.
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Relabels the button once the login is longer than 5 characters and the password longer than
    ''' 10, e.g. 6 and 11 characters pass while 5 and 11 do not; VB's And evaluates both lengths.
    ''' </summary>
    Private Sub TBoxLogin_TextChanged(sender As Object, e As EventArgs) Handles TBoxLogin.TextChanged
        If Len(TBoxLogin.Text) > 5 And Len(TBoxPW.Text) > 10 Then ButtonRegister.Text = "VALIDATE"
    End Sub

    ''' <summary>
    ''' Same test as the login handler, so whichever box is edited last can enable VALIDATE.
    ''' </summary>
    Private Sub TBoxPW_TextChanged(sender As Object, e As EventArgs) Handles TBoxPW.TextChanged
        If Len(TBoxLogin.Text) > 5 And Len(TBoxPW.Text) > 10 Then ButtonRegister.Text = "VALIDATE"
    End Sub
End Class
