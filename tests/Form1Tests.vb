''' <summary>
''' Drives the main form through its menu items against three devices written to a temporary file,
''' checking the listed columns, the status after each control, the error dialog and the about box.
''' The constructor writes the file and points DRIVERSINFO_DEVICES at it before any test shows the
''' form. Dispose closes the form and deletes the file.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own file, so no status change carries over between tests.
    ''' </summary>
    Private ReadOnly devicesFile As String = IO.Path.GetTempFileName()
    Private ReadOnly form As New Form1()

    Public Sub New()
        IO.File.WriteAllLines(devicesFile, {
            "Beep;Beep;KernelDriver;Running;True;False",
            "Serial;Serial port driver;KernelDriver;Stopped;True;True",
            "Ntfs;Ntfs;FileSystemDriver;Running;False;False"})
        ' ServiceController reads this variable before falling back to devices.txt.
        Environment.SetEnvironmentVariable("DRIVERSINFO_DEVICES", devicesFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.File.Delete(devicesFile)
    End Sub

    Private ReadOnly Property Lista As ListView
        Get
            Return form.Controls("listaDrivers")
        End Get
    End Property

    Private Function Voce(ByVal nome As String) As ToolStripItem
        Dim strip As StatusStrip = form.Controls("StatusStrip1")
        ' Looks on the strip first, then in the split button's drop-down items.
        Return If(strip.Items(nome), CType(strip.Items("ToolStripSplitButton1"), ToolStripSplitButton).DropDownItems(nome))
    End Function

    Private Function Stato(ByVal riga As Integer) As String
        Return Lista.Items(riga).SubItems(2).Text
    End Function

    ' Runs the click and closes, from inside its modal loop, the dialog that it opens, if any; returns that dialog.
    Private Function ChiudiDialogo(ByVal click As Action) As Form
        Dim dialogo As Form = Nothing
        ' The timer ticks during the dialog's modal loop; any open form other than the main one
        ' counts as the dialog. The timer stops before closing it, so only one close happens. If
        ' no dialog opens, Nothing is returned.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   dialogo = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                   If dialogo IsNot Nothing Then timer.Stop() : dialogo.Close()
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return dialogo
    End Function

    <Fact>
    Public Sub ListsTheDevicesOnLoad()
        form.Show()
        Assert.Equal({"Beep", "Serial", "Ntfs"}, Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal({"Running", "Stopped", "Running"}, Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        ' Column 3 shows the type as its number: Ntfs is FileSystemDriver, which the enum sets to
        ' 2.
        Assert.Equal("2", Lista.Items(2).SubItems(3).Text)
        Assert.Equal("Numero drivers trovati in totale = 3", Voce("lblNumeroDrivers").Text)
    End Sub

    <Fact>
    Public Sub EachOperationChangesTheSelectedDriversStatus()
        form.Show()
        ' Serial can stop, pause and continue, so every step is accepted: Stopped, then Running,
        ' Paused, Running and Stopped.
        For Each passo In {({"AvviaToolStripMenuItem", "Running"}), ({"SospendiToolStripMenuItem", "Paused"}),
                           ({"RiavviaToolStripMenuItem", "Running"}), ({"InterrompiToolStripMenuItem", "Stopped"})}
            Lista.Items(1).Selected = True
            Assert.Null(ChiudiDialogo(Sub() Voce(passo(0)).PerformClick()))
            Assert.Equal(passo(1), Stato(1))
        Next
        ' Control rewrites only lines whose first field matches, so Beep is untouched.
        Assert.Equal("Running", Stato(0))
    End Sub

    <Fact>
    Public Sub ARefusedControlShowsItsErrorAndLeavesTheStatus()
        form.Show()
        ' Beep cannot pause and continue, so Pause is refused.
        Lista.Items(0).Selected = True
        Dim errore As Form = ChiudiDialogo(Sub() Voce("SospendiToolStripMenuItem").PerformClick())
        Assert.Equal("Errore", errore.Text)
        ' Mono's MessageBox is a form that keeps its message in this field.
        Assert.Equal("Questo driver non puo essere sospeso!!!", errore.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(errore))
        Assert.Equal("Running", Stato(0))
    End Sub

    <Fact>
    Public Sub InfoSuOpensTheAboutBox()
        form.Show()
        Dim about As Form = ChiudiDialogo(Sub() Voce("lblInfo").PerformClick())
        Assert.IsType(Of AboutBox1)(about)
        Assert.Equal("Drivers Info", about.Controls("lblNomeProdotto").Text)
    End Sub
End Class
