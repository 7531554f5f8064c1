''' <summary>
''' A Windows Forms window that works on a drive chosen in ComboBox1. It lists the top-level files
''' and folders of a path with their sizes, then estimates a wait time in minutes. It clears the
''' hidden, system and read-only attributes and deletes shortcut and autorun-style files. It moves
''' the contents of a folder whose name is a non-breaking space back to the drive root, and can
''' mirror the drive into a named folder under c:\RecuperadoDK with robocopy. Form-level fields
''' carry state between handlers: ENLISTAR and MedirFolder set the minute counts that Contador,
''' ContadorTotal and the two timers later use, and RenombraR must create RECUPERADO before
''' MoviendoArchivos reads it.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Drive root text taken from ComboBox1, such as "E:\". File names are appended to it directly,
    ''' so it must end in a backslash, as entries from GetLogicalDrives do.
    ''' </summary>
    Dim Unidad As String
    ''' <summary>
    ''' Folder currently listed by ENLISTAR and measured by MedirFolder. It is set from the drive, a
    ''' double-clicked folder or the folder dialog, and may differ from Unidad.
    ''' </summary>
    Dim Ruta As String
    ''' <summary>
    ''' Name of the backup folder under c:\RecuperadoDK: either a "dd-MM-yyyy-HH-mm-ss" style stamp
    ''' built by HORASRESPALDO or the text of Label2.
    ''' </summary>
    Dim Fecha As String
    Dim Dia As String
    Dim Mes As String
    Dim Año As String
    Dim Hora As String
    Dim Min As String
    Dim Seg As String
    ''' <summary>
    ''' Copied from Label2 by Button4, Button7 and Button9; only Devolver reads it.
    ''' </summary>
    Dim FechaRespaldado As String
    Dim PesoArchivos As String
    Dim PesoDirectorios As String
    ''' <summary>
    ''' Byte sum of the top-level files of Ruta; ENLISTAR resets it before each listing.
    ''' </summary>
    Dim TotalTamaño As Double
    Dim TotalTamaño2 As String
    Dim TotalTamaño3 As String
    Dim TiempoAproximado As String
    ''' <summary>
    ''' Minute estimate: the byte total divided by 550,000,000, rounded to a whole number.
    ''' </summary>
    Dim MEGAS As Double
    Dim MinutosEsperar As Double
    Dim SegundosEsperar As Double
    ''' <summary>
    ''' Remaining minutes and seconds of the Timer1 countdown; ENLISTAR sets Minuto and Timer1_Tick
    ''' decrements both.
    ''' </summary>
    Dim Minuto As Integer
    Dim Segundo As Integer
    Dim MinutosEsperarTOTAL As Double
    Dim SegundosEsperarTOTAL As Double
    ''' <summary>
    ''' Remaining minutes and seconds of the Timer2 countdown, set by MedirFolder from the recursive
    ''' folder size.
    ''' </summary>
    Dim MinutoTOTAL As Integer
    Dim SegundoTOTAL As Integer
    ''' <summary>
    ''' Progress values shared by both timers; Contador and ContadorTotal reset them to 0 before a
    ''' countdown starts.
    ''' </summary>
    Dim PorcentajeSegundo As Integer
    Dim PorcentajeMinuto As Integer
    ''' <summary>
    ''' Untyped late-bound fields used by MedirFolder for the COM FileSystemObject, the folder
    ''' object, its byte size and the formatted size text.
    ''' </summary>
    Dim fso
    Dim f
    Dim s
    Dim ST
    ''' <summary>
    ''' Success flag for the error handler in ComboBox1_SelectedIndexChanged.
    ''' </summary>
    Dim Cierto As Boolean
    Dim MODO As String
    ''' <summary>
    ''' Scratch array for splitting a full path; its last element is the file or folder name.
    ''' </summary>
    Dim Palabras() As String
    Dim CARPETA As String
    Dim CARPETA2 As String
    Dim ADMINISTRADOR As String
    ''' <summary>
    ''' Returns a size as text. Above 1024 KB it is shown in Mb, otherwise in Kb, rounded to two
    ''' decimals. A missing file gives an empty string. Example: 1,572,864 bytes is 1536 Kb, which
    ''' is over 1024, so the result is "1.5 Mb".
    ''' </summary>
    Public Function getTamFile(ByVal path As String) As String

        Dim Archivo As New IO.FileInfo(path)

        If Archivo.Exists = True Then

            ' Division here is floating point, so exactly 1,048,576 bytes (1024 Kb) is not greater
            ' and stays as "1024 Kb".
            If Archivo.Length / 1024 > 1024 Then

                Return Math.Round(Archivo.Length / 1024 / 1024, 2).ToString & " Mb"

            Else

                Return Math.Round(Archivo.Length / 1024, 2).ToString & " Kb"

            End If

        Else

            Return String.Empty

        End If

    End Function

    ''' <summary>
    ''' Returns the raw byte length with no existence check, so a missing file makes FileInfo.Length
    ''' throw; inside ENLISTAR that jumps to its Salir handler.
    ''' </summary>
    Public Function tamanoFichero(rutaFichero As String) As Long ' Obtener Tamaño de un archivo

        Dim ficheroAleer As New IO.FileInfo(rutaFichero)

        Return ficheroAleer.Length

    End Function

    ''' <summary>
    ''' True when the text contains none of the characters &amp; | &lt; &gt; ^ " %, which cmd.exe
    ''' treats specially; Nothing passes. Each Shell call in this form that builds a command line
    ''' from Unidad, Fecha or FechaRespaldado is gated on this check.
    ''' </summary>
    Private Function SinMetacaracteres(ByVal valor As String) As Boolean
        If valor Is Nothing Then Return True
        Return valor.IndexOfAny("&|<>^""%".ToCharArray()) < 0
    End Function

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A failure reading the drives leaves the combo empty with no message;
        ' ComboBox1_MouseClick refills it on every click.
        On Error Resume Next
        ComboBox1.Items.AddRange(System.IO.Directory.GetLogicalDrives)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Runs only the attribute and file cleanup on the chosen drive.
        VacunaR()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' ENLISTAR lists Ruta, which still holds the last listed path, so the new RECUPERADO
        ' folder shows only when Ruta is the drive root.
        RenombraR()
        ENLISTAR()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' HORASRESPALDO must run first so that Fecha names the backup folder before RecuperarTOTAL
        ' builds the robocopy line.
        HORASRESPALDO()
        RecuperarTOTAL()

    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Taken before the move so that FechaRespaldado matches the name shown at the time of the
        ' click.
        FechaRespaldado = Label2.Text
        MoviendoArchivos()
    End Sub
    ''' <summary>
    ''' Clears the read-only, hidden and system attributes on everything on the drive, folders
    ''' included, then deletes shortcut, autorun, index, thumbnail and temp files across all
    ''' subfolders. Each command runs in a hidden cmd window through Shell, which returns without
    ''' waiting, so the message can appear before the commands finish.
    ''' </summary>
    Private Sub VacunaR()
        Dim Continuar As Boolean = False
        ' An error reaches Salir with Continuar still False and shows the "nothing to vaccinate"
        ' message. A refused drive such as C: still reaches Continuar = True and shows nothing at
        ' all.
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR"
        Unidad = ComboBox1.Text
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" AndAlso SinMetacaracteres(Unidad) Then
                                ' For "E:\" this runs attrib /d /s -r -h -s "E:\*": /s walks
                                ' subfolders and /d applies the change to the folders themselves
                                ' as well as to files.
                                Shell("cmd.exe /cAttrib /d /s -r -h -s " & Chr(34) & Unidad & "*" & Chr(34), AppWinStyle.Hide)
                                ' "if exist" makes each del a no-op when nothing matches; /f
                                ' removes read-only files, /s searches subfolders and /q skips the
                                ' confirmation prompt.
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "*.lnk" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "*.lnk" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "desktop.ini" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "desktop.ini" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "IndexerVolumeGuid" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "IndexerVolumeGuid" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "*.trashes" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "*.trashes" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "autorun.inf" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "autorun.inf" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "*.tmp" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "*.tmp" & Chr(34), AppWinStyle.Hide)
                                Shell("cmd.exe /cif exist " & Chr(34) & Unidad & "Thumbs.db" & Chr(34) & " del /f /s /q " & Chr(34) & Unidad & "Thumbs.db" & Chr(34), AppWinStyle.Hide)
                                MsgBox("Se ha Desinfectado de Archivos dañinos la memoria " & Unidad)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Continuar = True
Salir:
        If Continuar = False Then
            MsgBox("no hay archivos que vacunar en esa Unidad")
        End If

    End Sub
    ''' <summary>
    ''' Renames the root folder whose name is a single non-breaking space, ChrW(160) followed by a
    ''' backslash, to RECUPERADO so that MoviendoArchivos can find it. If that folder is missing or
    ''' RECUPERADO already exists, RenameDirectory throws and the error ends at Salir with no
    ''' message.
    ''' </summary>
    Private Sub RenombraR()
        Dim Continuar As Boolean = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR"
        Unidad = ComboBox1.Text
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" Then
                                My.Computer.FileSystem.RenameDirectory(Unidad & ChrW(160) & Chr(92), "RECUPERADO")
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Continuar = True
Salir:
    End Sub
    ''' <summary>
    ''' Works like RecuperarTOTAL but starts the short Timer1 countdown through Contador. robocopy
    ''' /MIR makes c:\RecuperadoDK\&lt;Fecha&gt; an exact copy of the drive, removing destination
    ''' files that are absent from the source.
    ''' </summary>
    Private Sub RecuperaR()
        Dim Continuar As Boolean = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        ' When Minuto is 0, Contador closes the form, but this method keeps running after Close
        ' returns, so the copy is still started.
        Contador()
        Unidad = ComboBox1.Text
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" AndAlso SinMetacaracteres(Unidad & Fecha) Then
                                Shell("cmd.exe /crobocopy " & Unidad & " c:\RecuperadoDK\" & Fecha & " /MIR", AppWinStyle.Hide)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Continuar = True
Salir:
    End Sub
    ''' <summary>
    ''' Unidad is read before ContadorTotal runs. ContadorTotal starts Timer2 from MinutoTOTAL,
    ''' which MedirFolder set when the drive was selected.
    ''' </summary>
    Private Sub RecuperarTOTAL()
        Dim Continuar As Boolean = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        Unidad = ComboBox1.Text
        ContadorTotal()
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" AndAlso SinMetacaracteres(Unidad & Fecha) Then
                                ' With Unidad "E:\" this runs robocopy E:\ c:\RecuperadoDK\<Fecha>
                                ' /MIR. Fecha is not quoted, so it must be a single word.
                                Shell("cmd.exe /crobocopy " & Unidad & " c:\RecuperadoDK\" & Fecha & " /MIR", AppWinStyle.Hide)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Continuar = True
Salir:
    End Sub
    ''' <summary>
    ''' Builds a new stamp only when the form title equals MODO exactly, spaces and quotes included.
    ''' Otherwise it reuses Label2, which Button10 may have set to a typed name.
    ''' </summary>
    Private Sub HORASRESPALDO()
        MODO = "Paracetamol ALVITIA...         " & Chr(34) & "Aplicacion que Cura" & Chr(34)
        If Text = MODO Then
            ' Assigning Now to a String uses the current culture's date format. The Mid positions
            ' assume a "dd/MM/yyyy HH:mm:ss" layout: day 1–2, month 4–5, year 7–10, hour 12–13,
            ' minutes 15–16 and seconds 18–19. Other layouts, such as month first or one-digit
            ' hours, put other characters into these pieces.
            Fecha = Now
            Dia = Mid(Fecha, 1, 2)
            Mes = Mid(Fecha, 4, 2)
            Año = Mid(Fecha, 7, 4)
            Hora = Mid(Fecha, 12, 2)
            Min = Mid(Fecha, 15, 2)
            Seg = Mid(Fecha, 18, 2)

            ' Hyphens replace the slashes and colons so the stamp can be used as a folder name.
            Fecha = Dia & "-" & Mes & "-" & Año & "-" & Hora & "-" & Min & "-" & Seg
            Label2.Text = Fecha
        Else
            Fecha = Label2.Text
        End If

    End Sub
    ''' <summary>
    ''' Copies the top-level files of c:\RecuperadoDK\&lt;FechaRespaldado&gt;\Recuperado to the
    ''' drive root; with no /S or /E, robocopy does not descend into subfolders. It then removes the
    ''' drive's Recuperado folder recursively and shows that rd command text.
    ''' </summary>
    Private Sub Devolver()

        Dim Continuar As Boolean = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        Unidad = ComboBox1.Text
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" AndAlso SinMetacaracteres(Unidad & FechaRespaldado) Then

                                Shell("cmd.exe /crobocopy  c:\RecuperadoDK\" & FechaRespaldado & "\" & "Recuperado " & Unidad, AppWinStyle.Hide)
                                Shell("cmd.exe /crd " & Unidad & "Recuperado /s /q", AppWinStyle.Hide)
                                MsgBox("rd " & Unidad & "Recuperado /s /q")

                            End If
                        End If
                    End If
                End If
            End If
        End If
        Continuar = True
Salir:
    End Sub
    ''' <summary>
    ''' Fills five lists for Ruta: ListBox2 holds full file paths, ListBox3 their size text and
    ''' ListBox4 their names, all in the same order. ListBox1 holds full folder paths and ListBox5
    ''' their names. MoviendoArchivos relies on this matching order between the name lists and the
    ''' path lists.
    ''' </summary>
    Private Sub ENLISTAR()
        Dim Continuar As Boolean = False
        ' An error, for example from an empty or Nothing Ruta or an unreadable drive, leaves the
        ' lists partly filled and shows the message at Salir.
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        Dim origin As String = ""
        Dim folder As String = ""
        Dim file As String = ""
        Label6.Text = Ruta
        ListBox1.Items.Clear()
        ListBox2.Items.Clear() 'Borramos el listBox
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        TotalTamaño = 0
        ' GetFiles and GetDirectories return only the top level of Ruta here, so sizes and counts
        ' ignore subfolders.
        For Each origin In My.Computer.FileSystem.GetFiles(Ruta)  'Enlistamos los archivos ocultos
            ListBox2.Items.Add(origin)
        Next
        For Each folder In My.Computer.FileSystem.GetDirectories(Ruta)  ' Enlistamos los directorios ocultos
            ListBox1.Items.Add(folder)
        Next
        ' Files are listed a second time; a file removed between the two loops makes tamanoFichero
        ' throw and skips to Salir.
        For Each file In My.Computer.FileSystem.GetFiles(Ruta)  'Enlistamos los archivos ocultos en pesos
            PesoArchivos = (getTamFile(file))
            TotalTamaño += (tamanoFichero(file))    'obtenemos el TotalTamaño
            ListBox3.Items.Add(PesoArchivos)
        Next
        ' TextBox1 and TextBox2 serve as scratch fields. Example: "E:\docs\a.txt" splits on the
        ' backslash into E:, docs and a.txt, and the last part is kept.
        For a As Integer = 0 To ListBox2.Items.Count - 1
            TextBox1.Text = ListBox2.Items(a)
            Palabras = Split(TextBox1.Text, IO.Path.DirectorySeparatorChar, , CompareMethod.Binary)
            TextBox2.Text = Palabras(Palabras.Length - 1)
            ListBox4.Items.Add(TextBox2.Text)
        Next

        For B As Integer = 0 To ListBox1.Items.Count - 1
            TextBox1.Text = ListBox1.Items(B)
            Palabras = Split(TextBox1.Text, IO.Path.DirectorySeparatorChar, , CompareMethod.Binary)
            TextBox2.Text = Palabras(Palabras.Length - 1)
            ListBox5.Items.Add(TextBox2.Text)
        Next
        ' The three checks run in turn and the last match wins, so Gb overrides Mb. Exactly
        ' 1024 Kb is shown in Kb, as getTamFile does.
        ' Example: 3,145,728 bytes is 3072 Kb, shown as "3.00 Mb".
        If TotalTamaño / 1024 > 1024 Then
            TotalTamaño2 = FormatNumber((TotalTamaño / 1024 / 1024), 2) & " Mb"
        End If
        If TotalTamaño / 1024 <= 1024 Then
            TotalTamaño2 = FormatNumber((TotalTamaño / 1024), 2) & " Kb"
        End If
        If TotalTamaño / 1024 > (1024 * 1024) Then
            TotalTamaño2 = FormatNumber((TotalTamaño / 1024 / 1024 / 1024), 2) & " Gb"
        End If
        Label11.Text = TotalTamaño2
        Label8.Text = ListBox1.Items.Count
        Label10.Text = ListBox2.Items.Count
        ' Example: 2,200,000,000 bytes / 550,000,000 is 4, so Label13 reads "4 Min en Escaneo
        ' Rapido". Totals under 275,000,000 bytes round to 0. Mid keeps only the first two
        ' characters, so an estimate of 123 becomes 12.
        MEGAS = FormatNumber((TotalTamaño / 550000000), 0)
        Label13.Text = Mid(MEGAS, 1, 2) & " Min en Escaneo Rapido"
        MinutosEsperar = Mid(MEGAS, 1, 2)
        ' This is the countdown length Contador later uses; a value of 0 makes Contador report
        ' completion and close the form.
        Minuto = MinutosEsperar
        Segundo = 0
        SegundosEsperar = 1
        Continuar = True
Salir:
        If Continuar = False Then
            MsgBox("no hay archivos ocultos en esta unidad " & Unidad & "Recuperado")
        End If

    End Sub
    ''' <summary>
    ''' Measures Ruta recursively with the same formatting steps as ENLISTAR plus a Tb step, then
    ''' sets the full-scan estimate and the Timer2 countdown.
    ''' </summary>
    Private Sub MedirFolder()
        Dim Continuar As Boolean
        Continuar = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        Dim MEGASTOTAL As Double
        ' Folder.Size from Scripting.FileSystemObject adds up every file below Ruta, unlike the
        ' top-level total in ENLISTAR. A failure here leaves Label17 at "Imposible Calcular".
        fso = CreateObject("Scripting.FileSystemObject")
        f = fso.Getfolder(Ruta)
        s = f.size
        ' Set right after the size is read, so a later error skips the rest without showing
        ' "Imposible Calcular", and Label17 keeps its old text.
        Continuar = True
        If (s / 1024) > 1024 Then
            ST = FormatNumber((s / 1024 / 1024), 2) & " Mb"
        End If
        If (s / 1024) <= 1024 Then
            ST = FormatNumber((s / 1024), 2) & " Kb"
        End If
        If (s / 1024) > 1024 * 1024 Then
            ST = FormatNumber((s / 1024 / 1024 / 1024), 2) & " Gb"
        End If
        If (s / 1024) > 1024 * 1024 * 1024 Then
            ST = FormatNumber((s / 1024 / 1024 / 1024 / 1024), 2) & " Tb"
        End If
        If Continuar = True Then
            Label17.Text = ST
            ' Same estimate as in ENLISTAR. Example: 1,100,000,000 bytes gives 2 and the label "2
            ' Min en Escaneo Total".
            MEGASTOTAL = FormatNumber((s / 550000000), 0)
            Label19.Text = Mid(MEGASTOTAL, 1, 2) & " Min en Escaneo Total"
            MinutosEsperarTOTAL = Mid(MEGASTOTAL, 1, 2)
            MinutoTOTAL = MinutosEsperarTOTAL
            SegundoTOTAL = 0
            SegundosEsperarTOTAL = 1
        End If
Salir:
        If Continuar = False Then
            Label17.Text = "Imposible Calcular"
        End If
    End Sub
    Private Sub ComboBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles ComboBox1.MouseClick


        ' Clearing and refilling on each click picks up drives attached after the form loaded.
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(System.IO.Directory.GetLogicalDrives)

    End Sub

    ''' <summary>
    ''' Lists and measures the new drive, then enables the action controls only for a drive other
    ''' than C:. ENLISTAR and MedirFolder handle their own errors, so "No esta Disponible" appears
    ''' only for errors raised in this method's own lines.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Cierto = False
        On Error GoTo Salir 'para que si presenta un ERROR ME MUESTRE EN EL MsgBox EL ERROR" ' Respaldo limpio
        Unidad = ComboBox1.Text    'Capturamos el texto de la unidad (c: ó d: etc)
        Ruta = Unidad              'Nuestra Ruta inicial
        ENLISTAR()
        MedirFolder()
        ' Stops a running Timer1 countdown and resets both bars; Timer2 is not stopped here.
        Timer1.Enabled = False
        ProgressBar1.Value = 0
        ProgressBar2.Value = 0

        ' Each refused case disables the same ten controls. Button8, Button10 and Button11 are
        ' left as they are.
        If Unidad <> "Seleccione Unidad" Then
            If Unidad <> "" Then
                If Unidad <> "C:\" Then
                    If Unidad <> "c:\" Then
                        If Unidad <> "C:/" Then
                            If Unidad <> "c:/" Then
                                Button1.Enabled = True
                                Button2.Enabled = True
                                Button3.Enabled = True
                                Button4.Enabled = True
                                Button9.Enabled = True
                                Button7.Enabled = True
                                Button5.Enabled = True
                                ListBox1.Enabled = True
                                ListBox2.Enabled = True
                                ListBox4.Enabled = True
                            Else
                                Button1.Enabled = False 'Como es c:/ lo desactivas
                                Button2.Enabled = False
                                Button3.Enabled = False
                                Button4.Enabled = False
                                Button7.Enabled = False
                                Button9.Enabled = False
                                Button5.Enabled = False
                                ListBox1.Enabled = False
                                ListBox2.Enabled = False
                                ListBox4.Enabled = False
                            End If
                        Else
                            Button1.Enabled = False 'Como es C:/ lo desactivas
                            Button2.Enabled = False
                            Button3.Enabled = False
                            Button4.Enabled = False
                            Button7.Enabled = False
                            Button9.Enabled = False
                            Button5.Enabled = False
                            ListBox1.Enabled = False
                            ListBox2.Enabled = False
                            ListBox4.Enabled = False
                        End If
                    Else
                        Button1.Enabled = False 'Como es c:\ lo desactivas
                        Button2.Enabled = False
                        Button3.Enabled = False
                        Button4.Enabled = False
                        Button7.Enabled = False
                        Button9.Enabled = False
                        Button5.Enabled = False
                        ListBox1.Enabled = False
                        ListBox2.Enabled = False
                        ListBox4.Enabled = False
                    End If
                Else
                    Button1.Enabled = False 'Como es C:\ lo desactivas
                    Button2.Enabled = False
                    Button3.Enabled = False
                    Button4.Enabled = False
                    Button7.Enabled = False
                    Button9.Enabled = False
                    Button5.Enabled = False
                    ListBox1.Enabled = False
                    ListBox2.Enabled = False
                    ListBox4.Enabled = False
                End If
            Else
                Button1.Enabled = False 'Como es Seleccione Unidad ó menor a "C:" lo desactivas
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button7.Enabled = False
                Button9.Enabled = False
                Button5.Enabled = False
                ListBox1.Enabled = False
                ListBox2.Enabled = False
                ListBox4.Enabled = False
            End If
        Else
            Button1.Enabled = False 'Como es Seleccione Unidad ó menor a "C:" lo desactivas
            Button2.Enabled = False 'Button1...etc se activa si y solo si se ha elegido unidad
            Button3.Enabled = False
            Button4.Enabled = False
            Button7.Enabled = False
            Button9.Enabled = False
            Button5.Enabled = False
            ListBox1.Enabled = False
            ListBox2.Enabled = False
            ListBox4.Enabled = False
        End If
        Cierto = True
Salir:
        If Cierto = False Then
            MsgBox("No esta Disponible este Dispositivo")
        End If

    End Sub
    Private Sub ListBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' SelectedItem is a full folder path from ENLISTAR, so double-clicking opens that folder.
        ' Unidad stays the drive, so actions still target the drive root. With nothing selected,
        ' Ruta becomes Nothing and ENLISTAR shows its error message.
        Ruta = ListBox1.SelectedItem                'Prueba que elige la selección de item (o posición) está en modo NORMAL
        ENLISTAR()
        MedirFolder()
    End Sub
    ''' <summary>
    ''' Counts Minuto:Segundo down by one second per tick. Example from 2:00: tick 1 gives 1:59 with
    ''' the minute bar at 1, ticks 2–60 reach 1:0, tick 61 gives 0:59 with the bar at 2, ticks
    ''' 62–120 reach 0:0, and tick 121 stops the timer. Button7 and Button9 are not re-enabled at
    ''' the end.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Minuto = 0 And Segundo = 0 Then
            Timer1.Enabled = False
            PorcentajeSegundo = 60
            ComboBox1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            ListBox1.Enabled = True
            ListBox2.Enabled = True
            ListBox4.Enabled = True
            ProgressBar2.Value = ProgressBar2.Maximum
        Else
            If Segundo > 0 Then
                Segundo -= 1
                PorcentajeSegundo += 1
            Else
                Minuto -= 1
                Segundo = 59
                PorcentajeMinuto += 1
                PorcentajeSegundo = 1
            End If

            Label14.Text = Minuto & ":" & Segundo
            ProgressBar2.Value = PorcentajeMinuto
        End If
        ' Runs on both branches. PorcentajeSegundo stays between 0 and 60, which matches the
        ' Maximum set in Contador.
        ProgressBar1.Value = PorcentajeSegundo
    End Sub
    ''' <summary>
    ''' Mirror of Timer1_Tick for the TOTAL counters. It shares PorcentajeSegundo, PorcentajeMinuto,
    ''' Label14 and the progress bars with Timer1.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If MinutoTOTAL = 0 And SegundoTOTAL = 0 Then
            Timer2.Enabled = False
            PorcentajeSegundo = 60
            ComboBox1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            ListBox1.Enabled = True
            ListBox2.Enabled = True
            ListBox4.Enabled = True
            ProgressBar2.Value = ProgressBar2.Maximum
        Else
            If SegundoTOTAL > 0 Then
                SegundoTOTAL -= 1
                PorcentajeSegundo += 1
            Else
                MinutoTOTAL -= 1
                SegundoTOTAL = 59
                PorcentajeMinuto += 1
                PorcentajeSegundo = 1
            End If

            Label14.Text = MinutoTOTAL & ":" & SegundoTOTAL
            ProgressBar2.Value = PorcentajeMinuto
        End If
        ProgressBar1.Value = PorcentajeSegundo
    End Sub
    ''' <summary>
    ''' Prepares the Timer1 countdown: shows the start time, sizes the seconds bar to 60 and the
    ''' minutes bar to Minuto, disables the inputs and enables only the cancel Button8. With Minuto
    ''' 0 there is nothing to count, so the bar maximum becomes 1, a completion message appears and
    ''' the form closes.
    ''' </summary>
    Private Sub Contador()


        Label14.Text = Minuto & ":" & Segundo
        ProgressBar1.Maximum = 60
        ProgressBar2.Maximum = Minuto
        PorcentajeMinuto = 0
        PorcentajeSegundo = 0
        ComboBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button7.Enabled = False
        Button9.Enabled = False
        ListBox1.Enabled = False
        ListBox2.Enabled = False
        ListBox4.Enabled = False
        Button8.Enabled = True
        Timer1.Enabled = True
        If Minuto = 0 Then
            ProgressBar2.Maximum = 1
            MsgBox("La Vacuna ha Finalizado con Exito")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Same preparation as Contador for Timer2 and MinutoTOTAL; here Button7 is disabled after
    ''' Button8 is enabled.
    ''' </summary>
    Private Sub ContadorTotal()


        Label14.Text = MinutoTOTAL & ":" & SegundoTOTAL
        ProgressBar1.Maximum = 60
        ProgressBar2.Maximum = MinutoTOTAL
        PorcentajeMinuto = 0
        PorcentajeSegundo = 0
        ComboBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button9.Enabled = False
        ListBox1.Enabled = False
        ListBox2.Enabled = False
        ListBox4.Enabled = False
        Button8.Enabled = True
        Button7.Enabled = False
        Timer2.Enabled = True
        If MinutoTOTAL = 0 Then
            ProgressBar2.Maximum = 1
            MsgBox("La Vacuna Completa ha Finalizado con Exito")
            Me.Close()
        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Starts the short countdown alone, using the Minuto left by the last listing.
        Contador()
    End Sub
    ''' <summary>
    ''' Moves every top-level file and folder out of &lt;drive&gt;\RECUPERADO to the drive root,
    ''' then removes the folder. The lists are cleared before the error handler is set. A missing
    ''' RECUPERADO, or a name that already exists at the root, throws and ends at Salir with the
    ''' message.
    ''' </summary>
    Private Sub MoviendoArchivos()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        Dim Continuar As Boolean = False
        On Error GoTo Salir 'SI HAY ERROR MUESTRE EN EL MsgBox EL ERROR
        Dim origin As String = ""
        Dim folder As String = ""
        For Each origin In My.Computer.FileSystem.GetFiles(Unidad & "RECUPERADO")  'Enlistamos los archivos ocultos
            ListBox2.Items.Add(origin)
        Next
        For a As Integer = 0 To ListBox2.Items.Count - 1
            TextBox1.Text = ListBox2.Items(a)
            Palabras = Split(TextBox1.Text, IO.Path.DirectorySeparatorChar, , CompareMethod.Binary)
            TextBox2.Text = Palabras(Palabras.Length - 1)
            ListBox4.Items.Add(TextBox2.Text)
        Next
        For Each folder In My.Computer.FileSystem.GetDirectories(Unidad & "RECUPERADO")  ' Enlistamos los directorios ocultos
            ListBox1.Items.Add(folder)
        Next
        For b As Integer = 0 To ListBox1.Items.Count - 1
            TextBox1.Text = ListBox1.Items(b)
            Palabras = Split(TextBox1.Text, IO.Path.DirectorySeparatorChar, , CompareMethod.Binary)
            TextBox2.Text = Palabras(Palabras.Length - 1)
            ListBox5.Items.Add(TextBox2.Text)
        Next
        For C As Integer = 0 To ListBox2.Items.Count - 1
            ' Index C of ListBox4 is the name of the path at index C of ListBox2, because both
            ' were filled in the same order.
            My.Computer.FileSystem.MoveFile((Unidad & "RECUPERADO\") & ListBox4.Items(C), (Unidad) & ListBox4.Items(C))
        Next
        For e As Integer = 0 To ListBox1.Items.Count - 1
            My.Computer.FileSystem.MoveDirectory((Unidad & "RECUPERADO\") & ListBox5.Items(e), (Unidad) & ListBox5.Items(e))
        Next
        If SinMetacaracteres(Unidad) Then
            ' Windows paths ignore case, so "Recuperado" names the RECUPERADO folder; rd /s /q
            ' removes it along with anything left inside.
            Shell("cmd.exe /crd " & Unidad & "Recuperado /s /q", AppWinStyle.Hide)
        End If
        Continuar = True
Salir:
        If Continuar = False Then
            MsgBox("No Hay Archivos Ocultos por Recuperar")
        End If
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' ListBox4 is not cleared here, so each click appends the names again.
        For D As Integer = 0 To ListBox2.Items.Count - 1
            TextBox1.Text = ListBox2.Items(D)
            Palabras = Split(TextBox1.Text, IO.Path.DirectorySeparatorChar, , CompareMethod.Binary)
            TextBox2.Text = Palabras(Palabras.Length - 1)
            ListBox4.Items.Add(TextBox2.Text)
        Next
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        ' Full quick run. The rename must come before the move, and VacunaR runs after the move so
        ' the restored items lose their hidden and system attributes. Contador then starts the
        ' Timer1 countdown.
        RenombraR()
        ENLISTAR()
        FechaRespaldado = Label2.Text
        MoviendoArchivos()
        VacunaR()
        Contador()

    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Stopping the timers only stops the countdown; commands already started with Shell run in
        ' their own processes.
        Timer1.Enabled = False
        Timer2.Enabled = False
        ComboBox1.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        ListBox1.Enabled = True
        ListBox2.Enabled = True
        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
        MsgBox("Se ha cancelado la accion", MsgBoxStyle.Information)
        Button8.Enabled = False
        Me.Close()
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        ' Same chain as Button7, but it ends by naming the backup, mirroring the drive with
        ' robocopy and starting the Timer2 countdown.
        RenombraR()
        ENLISTAR()
        FechaRespaldado = Label2.Text
        MoviendoArchivos()
        VacunaR()
        HORASRESPALDO()
        RecuperarTOTAL()

    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The third argument is the default text shown in the box. Cancel returns an empty string,
        ' which leaves Label2 unchanged. HORASRESPALDO overwrites this name whenever the form
        ' title equals MODO.
        CARPETA = InputBox("Elige el Nombre de esta Carpeta sin Espacios", "ELIJA UN NOMBRE SIN ESPACIOS", 64)
        If CARPETA <> "" Then
            Label2.Text = CARPETA
        End If
    End Sub
    Private Sub Label20_DoubleClick(sender As Object, e As EventArgs) Handles Label20.DoubleClick
        Form2.Show()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' The dialog result is not checked. After Cancel, SelectedPath keeps its previous value,
        ' and an empty path makes ENLISTAR show its error message.
        FolderBrowserDialog1.ShowDialog()
        Ruta = FolderBrowserDialog1.SelectedPath
        ENLISTAR()
        MedirFolder()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
