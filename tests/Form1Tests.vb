Imports System.IO
Imports System.Reflection
Imports ParacetamolDK
Imports Xunit

''' <summary>
''' Runs Form1 through its own handlers. A drive root such as "E:\" is the folder "E:" of a fresh
''' working directory (MONO_IOMAP=all), and each message box the code opens is answered.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The form under test, built fresh for each test.
    ''' </summary>
    Private ReadOnly Ventana As Form1
    ''' <summary>
    ''' Message texts collected by Responder, in the order the boxes appeared, for the tests to
    ''' compare.
    ''' </summary>
    Private ReadOnly Mensajes As New List(Of String)
    ''' <summary>
    ''' Ticks every 50 ms. A modal message box keeps pumping messages, so this timer can close boxes
    ''' that would otherwise block the handler being tested.
    ''' </summary>
    Private WithEvents Respuesta As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New()
        ' A random folder name gives each test instance its own working directory, so drive
        ' folders left by one test never show up in another.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Ventana = New Form1
        Ventana.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Respuesta.Dispose()
        Ventana.Dispose()
        ' Deleting recursively removes every drive folder the test created, along with their
        ' contents.
        Directory.Delete(Environment.CurrentDirectory, True)
    End Sub

    Private Sub Responder(sender As Object, e As EventArgs) Handles Respuesta.Tick
        For Each abierta As Form In Application.OpenForms.Cast(Of Form).ToList()
            If abierta.GetType().Name = "MessageBoxForm" Then
                ' Records the box's text from its non-public msgbox_text field before closing it.
                Mensajes.Add(abierta.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(abierta))
                ' Closing the box lets the blocked handler continue to its next step.
                abierta.Close()
            End If
        Next
    End Sub

    Private Function Control(nombre As String) As Object
        Return Ventana.Controls(nombre)
    End Function

    Private Shared Sub Archivo(ruta As String, bytes As Integer)
        ' Creates any missing parent folders, so nested paths such as "E:/Fotos/Viaje/f1.jpg" can
        ' be written.
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(ruta)))
        ' Writes exactly that many zero bytes; for example, 1000 gives a 1000-byte file.
        File.WriteAllBytes(ruta, New Byte(bytes - 1) {})
    End Sub

    Private Function Nombres(lista As String) As IEnumerable(Of String)
        ' The lists hold full paths. Reducing them to sorted file names keeps the assertions
        ' independent of listing order.
        Return CType(Control(lista), ListBox).Items.Cast(Of String).Select(Function(r) Path.GetFileName(r)).OrderBy(Function(n) n)
    End Function

    Private Sub ElegirUnidad(unidad As String)
        Control("ComboBox1").Items.Add(unidad)
        ' Setting SelectedItem is what the tests rely on to make Form1 list and measure the chosen
        ' drive.
        Control("ComboBox1").SelectedItem = unidad
    End Sub

    Private Shared Function Contenido(carpeta As String) As String()
        ' Strips the folder prefix and its separator. Ordinal sorting puts "Docs" before
        ' "Docs/carta.txt", matching UnidadCurada.
        Return Directory.GetFileSystemEntries(carpeta, "*", SearchOption.AllDirectories).Select(Function(r) r.Substring(carpeta.Length + 1)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Shell returns before cmd.exe is done: waits for the drive to hold what is expected.</summary>
    Private Shared Sub EsperarContenido(carpeta As String, esperado As String())
        Dim limite = Now.AddSeconds(20)
        ' Polls every 100 ms until the tree matches or 20 seconds pass.
        While Not (Directory.Exists(carpeta) AndAlso Contenido(carpeta).SequenceEqual(esperado)) AndAlso Now < limite
            Threading.Thread.Sleep(100)
        End While
        ' Repeats the comparison so that a timeout fails with the actual contents shown.
        Assert.Equal(esperado, Contenido(carpeta))
    End Sub

    ''' <summary>Raises a control's event as a click would, even where the designer hides the control.</summary>
    Private Sub Lanzar(nombre As String, evento As String, args As EventArgs)
        ' OnClick and OnMouseDoubleClick are protected members of Control, so reflection on that
        ' base type reaches them for any control.
        GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Control(nombre), {args})
    End Sub

    Private Sub DobleClic(lista As String)
        Lanzar(lista, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub ElegirUnidad_ListaYMideLaUnidad()
        ' The root files total 6000 bytes, and the whole drive totals 15000 bytes.
        Archivo("E:/a.txt", 1000) : Archivo("E:/b.txt", 2000) : Archivo("E:/c.txt", 3000)
        Archivo("E:/Docs/carta.txt", 4000) : Archivo("E:/Fotos/Viaje/f1.jpg", 5000)

        ElegirUnidad("E:\")

        Assert.Equal({"Docs", "Fotos"}, Nombres("ListBox1"))
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, Nombres("ListBox4"))
        Assert.Equal("2", Control("Label8").Text)
        Assert.Equal("3", Control("Label10").Text)
        ' 6000 / 1024 = 5.859…, shown to two decimals.
        Assert.Equal(FormatNumber(6000 / 1024, 2) & " Kb", Control("Label11").Text)
        ' 15000 / 1024 = 14.648…, which covers files in subfolders too.
        Assert.Equal(FormatNumber(15000 / 1024, 2) & " Kb", Control("Label17").Text)
        ' A 15000-byte drive gives an estimate of 0 minutes.
        Assert.Equal("0 Min en Escaneo Rapido", Control("Label13").Text)
        Assert.Equal("0 Min en Escaneo Total", Control("Label19").Text)
        Assert.True(Control("Button7").Enabled)
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub ElegirUnidad_1024KbSeMuestraEnKbYLaUnidadCNoSeTrata()
        ' F holds 2 × 524288 = 1048576 bytes, which still shows as 1024 Kb rather than switching
        ' unit.
        Archivo("E:/a.txt", 10) : Archivo("F:/a.txt", 524288) : Archivo("F:/b.txt", 524288)
        Directory.CreateDirectory("C:")
        ' Choosing E first checks that switching to F replaces the labels.
        ElegirUnidad("E:\")

        ElegirUnidad("F:\")
        Assert.Equal(FormatNumber(1024, 2) & " Kb", Control("Label11").Text)
        Assert.Equal(FormatNumber(1024, 2) & " Kb", Control("Label17").Text)
        Assert.True(Control("Button7").Enabled)

        ElegirUnidad("C:\")
        Assert.False(Control("Button7").Enabled)
        ' Choosing C must disable scanning and the folder list.
        Assert.False(Control("ListBox1").Enabled)
    End Sub

    <Fact>
    Public Sub DobleClicEnCarpeta_ListaEsaCarpeta()
        Archivo("E:/a.txt", 10) : Archivo("E:/Docs/carta.txt", 2048)
        ElegirUnidad("E:\")

        Dim carpetas As ListBox = Control("ListBox1")
        ' Docs is the only folder, so it is item 0.
        Dim docs As String = carpetas.Items(0)
        carpetas.SelectedIndex = 0
        DobleClic("ListBox1")
        Assert.Equal(docs, Control("Label6").Text)
        Assert.Equal("1", Control("Label10").Text)
        Assert.Equal({"carta.txt"}, Nombres("ListBox4"))
        ' 2048 / 1024 = 2.
        Assert.Equal(FormatNumber(2, 2) & " Kb", Control("Label17").Text)

        ' With no selection, the double click goes down the hidden-files path instead.
        carpetas.SelectedIndex = -1
        DobleClic("ListBox1")
        Assert.Equal({"no hay archivos ocultos en esta unidad E:\Recuperado"}, Mensajes)
        Assert.Equal("Imposible Calcular", Control("Label17").Text)
    End Sub

    ''' <summary>
    ''' The expected cured tree, in ordinal order: the hidden folder's contents are moved back, and
    ''' every virus file is removed.
    ''' </summary>
    Private Shared ReadOnly UnidadCurada As String() = {"Docs", "Docs/carta.txt", "Fotos", "Fotos/f1.jpg", "notas.txt", "tarea.txt"}

    ''' <summary>Chooses a drive that the virus hit: files hidden in a folder named by a no-break space, its own files, a read-only file.</summary>
    Private Sub ElegirUnidadInfectada()
        ' Char 160 is a no-break space, which gives the hidden folder a name that looks blank.
        Dim oculta = "E:/" & ChrW(160)
        Archivo(oculta & "/tarea.txt", 10) : Archivo(oculta & "/Fotos/f1.jpg", 10)
        For Each virus In {"tarea.lnk", "autorun.inf", "Thumbs.db", "desktop.ini", "x.tmp", "Docs/otro.lnk"}
            Archivo("E:/" & virus, 10)
        Next
        Archivo("E:/Docs/carta.txt", 10) : Archivo("E:/notas.txt", 10)
        ' The scan tests expect this attribute to be cleared.
        File.SetAttributes("E:/notas.txt", FileAttributes.ReadOnly)
        ElegirUnidad("E:\")
    End Sub

    <Fact>
    Public Sub ScaneoRapido_RecuperaLoOcultoYBorraElVirus()
        ElegirUnidadInfectada()

        Control("Button7").PerformClick()

        Assert.Equal({"Se ha Desinfectado de Archivos dañinos la memoria E:\", "La Vacuna ha Finalizado con Exito"}, Mensajes)
        ' After success, the form closes itself.
        Assert.True(Ventana.IsDisposed)
        EsperarContenido("E:", UnidadCurada)
        Assert.False(File.GetAttributes("E:/notas.txt").HasFlag(FileAttributes.ReadOnly))
    End Sub

    <Fact>
    Public Sub ScaneoCompleto_CuraYRespaldaLaUnidadEnUnaCarpetaConFecha()
        ' HORASRESPALDO reads Now as dd/MM/yyyy HH:mm:ss.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        ElegirUnidadInfectada()
        ' The label is captured before the click because the form is disposed afterwards.
        Dim fecha As Label = Control("Label2")

        Lanzar("Button9", "OnClick", EventArgs.Empty)
        Threading.Thread.CurrentThread.CurrentCulture = cultura

        Assert.Equal({"Se ha Desinfectado de Archivos dañinos la memoria E:\", "La Vacuna Completa ha Finalizado con Exito"}, Mensajes)
        Assert.True(Ventana.IsDisposed)
        ' The backup folder name is the date and time joined by dashes.
        Assert.Matches("^\d{2}-\d{2}-\d{4}-\d{2}-\d{2}-\d{2}$", fecha.Text)
        EsperarContenido("E:", UnidadCurada)
        ' The backup holds the same cured tree as the drive.
        EsperarContenido("c:/RecuperadoDK/" & fecha.Text, UnidadCurada)
    End Sub

    <Fact>
    Public Sub Cancelar_DetieneLaCuentaAtras()
        Directory.CreateDirectory("E:")
        Using grande As New FileStream("E:/grande.bin", FileMode.Create)
            ' SetLength makes a 300,000,000-byte file without writing it, large enough for the
            ' countdown to run visibly.
            grande.SetLength(300000000)
        End Using
        ElegirUnidad("E:\")

        Control("Button7").PerformClick()
        Dim limite = Now.AddSeconds(5)
        While Control("Label14").Text <> "0:59" AndAlso Now < limite
            ' Pumps messages so the form's countdown can tick within the 5-second limit.
            Application.DoEvents()
        End While
        Assert.Equal("0:59", Control("Label14").Text)
        ' The countdown has started but has not yet finished the scan.
        Assert.False(Ventana.IsDisposed)

        Control("Button8").PerformClick()
        ' Cancelling must report itself and close the form.
        Assert.Equal("Se ha cancelado la accion", Mensajes.Last())
        Assert.True(Ventana.IsDisposed)
    End Sub
End Class
