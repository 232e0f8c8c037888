' Lists the machine's device driver services in a ListView and lets the user start, stop, pause or
' continue the selected one from menu items. CaricaDrivers rebuilds both the list and a Collection
' of ServiceController objects keyed by 1-based position. Each action method finds its controller
' through the hidden seventh subitem of the selected row, calls it, then reloads. The form's Load
' event performs the first listing.
Imports System.ServiceProcess
Public Class Form1
    Dim elementoLista As ListViewItem
    Dim collezione As Microsoft.VisualBasic.Collection
    Dim numeroDrivers As Integer
    Dim driverSelezionato As ServiceController

    Private Sub AvviaDriver()
        Try
            ' SubItems(6) holds the position text written when the list was built, and it matches
            ' the Collection key. If no row is selected, SelectedItems(0) throws and the catch
            ' shows the error box instead.
            driverSelezionato = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            driverSelezionato.Start()
            ' Reloading refreshes the Stato column, but Start does not wait, so the new status may
            ' still be a pending one.
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere avviato!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs on both the success and the failure path, so the bar always ends full after an
        ' action.
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub InterrompiDriver()
        Try
            driverSelezionato = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            ' Throws for drivers that refuse to stop; the Può essere interrotto column shows
            ' CanStop for this.
            driverSelezionato.Stop()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere interrotto!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub SospendiDriver()
        Try
            driverSelezionato = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            ' Pause and Continue both depend on CanPauseAndContinue, shown in the last visible
            ' column.
            driverSelezionato.Pause()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere sospeso!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub RiavviaDriver()
        Try
            driverSelezionato = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            driverSelezionato.Continue()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere riavviato!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Public Sub CaricaDrivers()
        Dim indice As Integer
        Dim drivers As ServiceController() = ServiceController.GetDevices()
        ' A fresh Collection is needed because adding a key that already exists throws, and every
        ' load reuses keys from 1 upward.
        collezione = New Microsoft.VisualBasic.Collection()
        ' Value is reset before Maximum changes, so each load counts up from zero to exactly
        ' drivers.Length.
        progressBar.Value = 0
        lblStato.Text = "Ricerca drivers in corso..."
        listaDrivers.Columns.Clear()
        listaDrivers.Items.Clear()
        numeroDrivers = 0


        listaDrivers.Columns.Add("Driver", 250, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Nome", 135, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Stato", 100, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Tipologia Driver", 50, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Può essere interrotto", 100, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Può esere riavviato ", 100, HorizontalAlignment.Left)


        progressBar.Maximum = drivers.Length
        Dim driver As ServiceController
        For indice = 0 To drivers.Length - 1
            progressBar.Value += 1
            numeroDrivers += 1
            driver = drivers(indice)
            ' The Integer key is converted to a String key, so the third driver is stored under
            ' "3", the same text added as its seventh subitem.
            collezione.Add(driver, indice + 1)
            elementoLista = listaDrivers.Items.Add(driver.DisplayName, 26)
            elementoLista.SubItems.Add(driver.ServiceName)
            elementoLista.SubItems.Add(driver.Status.ToString())
            ' The ServiceType enum is implicitly converted to text, which gives its numeric value
            ' rather than its name.
            elementoLista.SubItems.Add(driver.ServiceType)
            elementoLista.SubItems.Add(driver.CanStop.ToString)
            elementoLista.SubItems.Add(driver.CanPauseAndContinue.ToString)
            ' Only six columns exist, so this seventh subitem is not displayed; the action methods
            ' read it back to find the controller.
            elementoLista.SubItems.Add(indice + 1)
        Next
        
        progressBar.Value = progressBar.Maximum
        lblStato.Text = "Ricerca drivers conclusa!!!"
        lblNumeroDrivers.Text = "Numero drivers trovati in totale = " + numeroDrivers.ToString
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaDrivers()
    End Sub

    Private Sub RiavviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiavviaToolStripMenuItem.Click
        RiavviaDriver()
    End Sub

    Private Sub SospendiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SospendiToolStripMenuItem.Click
        SospendiDriver()
    End Sub

    Private Sub InterrompiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterrompiToolStripMenuItem.Click
        InterrompiDriver()
    End Sub

    Private Sub AvviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvviaToolStripMenuItem.Click
        AvviaDriver()
    End Sub

    Private Sub lblInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfo.Click
        ' Opens the about dialog modally, blocking the form until it closes.
        AboutBox1.ShowDialog()
    End Sub

    
End Class
