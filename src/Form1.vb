Imports System.ServiceProcess
Public Class Form1
    Dim listView As ListViewItem
    Dim collezione As Microsoft.VisualBasic.Collection
    Dim numeroDrivers As Integer
    Dim processServ As ServiceController

    Private Sub AvviaDriver()
        Try
            processServ = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            ' Start returns without waiting, so the reloaded list may still show a pending status.
            processServ.Start()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere avviato!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub InterrompiDriver()
        Try
            processServ = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            processServ.Stop()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere interrotto!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub SospendiDriver()
        Try
            processServ = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            processServ.Pause()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere sospeso!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Private Sub RiavviaDriver()
        Try
            processServ = collezione(listaDrivers.SelectedItems(0).SubItems(6).Text)
            processServ.Continue()
            CaricaDrivers()
        Catch ex As Exception
            progressBar.Value = progressBar.Maximum
            MessageBox.Show("Questo driver non puo essere riavviato!!!", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        progressBar.Value = progressBar.Maximum
    End Sub

    Public Sub CaricaDrivers()
        Dim dr As Integer
        Dim pr As ServiceController() = ServiceController.GetDevices()
        ' A fresh collection on every load is needed because keys restart at "1" and a duplicate
        ' key would make Add throw.
        collezione = New Microsoft.VisualBasic.Collection()
        ' Value is reset before Maximum changes, so each load counts up from zero to exactly
        ' pr.Length.
        progressBar.Value = 0
        lblStato.Text = "Ricerca drivers in corso..."
        ' Columns are rebuilt on every call, so they are cleared first to avoid duplicate headers.
        listaDrivers.Columns.Clear()
        listaDrivers.Items.Clear()
        numeroDrivers = 0


        listaDrivers.Columns.Add("Driver", 250, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Nome", 135, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Stato", 100, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Tipologia Driver", 50, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Può essere interrotto", 100, HorizontalAlignment.Left)
        listaDrivers.Columns.Add("Può esere riavviato ", 100, HorizontalAlignment.Left)


        progressBar.Maximum = pr.Length
        Dim dp As ServiceController
        For dr = 0 To pr.Length - 1 Step +1
            progressBar.Value += 1
            numeroDrivers += 1
            dp = pr(dr)
            ' The key is the 1-based position as a string. The first device gets key "1".
            collezione.Add(dp, dr + 1)
            listView = listaDrivers.Items.Add(dp.DisplayName, 26)
            listView.SubItems.Add(dp.ServiceName)
            listView.SubItems.Add(dp.Status.ToString())
            ' ServiceType is an enum converted implicitly, so this shows its numeric value rather
            ' than a name.
            listView.SubItems.Add(dp.ServiceType)
            listView.SubItems.Add(dp.CanStop.ToString)
            listView.SubItems.Add(dp.CanPauseAndContinue.ToString)
            ' This seventh subitem has no column header, so it stays hidden but carries the lookup
            ' key.
            listView.SubItems.Add(dr + 1)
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
        AboutBox1.ShowDialog()
    End Sub

    
End Class
