Imports DriversInfo

Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly devicesFile As String = IO.Path.GetTempFileName()
    Private ReadOnly form As New Form1()

    Public Sub New()
        IO.File.WriteAllLines(devicesFile, {
            "Beep;Beep;KernelDriver;Running;True;False",
            "Serial;Serial port driver;KernelDriver;Stopped;True;True",
            "Ntfs;Ntfs;FileSystemDriver;Running;False;False"})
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
        Return If(strip.Items(nome), CType(strip.Items("ToolStripSplitButton1"), ToolStripSplitButton).DropDownItems(nome))
    End Function

    Private Function Stato(ByVal riga As Integer) As String
        Return Lista.Items(riga).SubItems(2).Text
    End Function

    <Fact>
    Public Sub ListsTheDevicesOnLoad()
        form.Show()
        Assert.Equal({"Beep", "Serial", "Ntfs"}, Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal({"Running", "Stopped", "Running"}, Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        Assert.Equal("2", Lista.Items(2).SubItems(3).Text)
        Assert.Equal("Numero drivers trovati in totale = 3", Voce("lblNumeroDrivers").Text)
    End Sub
End Class
