''' <summary>
''' Edits the radio modem connection settings in FormMain.Parametres.ModemRadio. The constructor
''' sets localized captions and fills the port list with this machine's serial port names, then
''' copies the stored settings into the controls; the list must be filled first so the stored port
''' can be selected. Choosing serial or network enables only the controls for that mode. Settings
''' are written back only from the OK click, so closing any other way keeps the stored values.
''' </summary>
Public Class FormModemRadio
    Public Sub New()
        InitializeComponent()
        AfficherTexteCulture()
        LireDonnees()
    End Sub

    Private Sub AfficherTexteCulture()
        Me.Text = My.Resources.lang.ModemRadio
        gbModemRadio.Text = My.Resources.lang.ModemRadio
        rbUtiliserPortCom.Text = My.Resources.lang.UtiliserConnexionPortSerie
        lblPortCom.Text = My.Resources.lang.PortCom & " :"
        cbPortCom.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        rbUtilserReseau.Text = My.Resources.lang.UtiliserConnexionReseau
        lblPortLocal.Text = My.Resources.lang.PortLocal & " :"
        lblAdresseDistante.Text = My.Resources.lang.AdresseDistante & " :"

        lblPortDistant.Text = My.Resources.lang.PortDistant & " :"
        chkModeLecture.Text = My.Resources.lang.ModeLectureUniquement
        btOK.Text = My.Resources.lang.OK
        btAnnuler.Text = My.Resources.lang.Annuler
    End Sub

    Private Sub LireDonnees()
        Dim modemRadio As ModemRadio = FormMain.Parametres.ModemRadio

        If modemRadio.UtiliserPortCom Then
            rbUtiliserPortCom.Checked = True
        Else
            rbUtilserReseau.Checked = True
        End If

        ' If the stored port is absent here (stored "COM3", only "COM1" present), the first listed
        ' port is shown instead; with no ports at all nothing is selected.
        If cbPortCom.Items.Contains(modemRadio.PortCom) Then
            cbPortCom.SelectedItem = modemRadio.PortCom
        Else
            If cbPortCom.Items.Count > 0 Then cbPortCom.SelectedIndex = 0
        End If

        numPortLocal.Value = modemRadio.PortLocal
        ' Parse throws if the stored remote address text is not a valid IP address.
        ipAdresseDistante.Value = Net.IPAddress.Parse(modemRadio.AddresseDistante)
        numPortDistant.Value = modemRadio.PortDistant
        chkModeLecture.Checked = modemRadio.ModeLecture

        modemRadio = Nothing
    End Sub

    Private Sub EcrireDonnees()
        Dim modemRadio As ModemRadio = FormMain.Parametres.ModemRadio

        modemRadio.UtiliserPortCom = rbUtiliserPortCom.Checked
        ' With no port selected, the previously stored PortCom is kept rather than cleared.
        If cbPortCom.SelectedIndex <> -1 Then modemRadio.PortCom = cbPortCom.SelectedItem.ToString
        modemRadio.PortLocal = CInt(numPortLocal.Value)
        modemRadio.AddresseDistante = ipAdresseDistante.Value.ToString
        modemRadio.PortDistant = CInt(numPortDistant.Value)
        modemRadio.ModeLecture = chkModeLecture.Checked

        modemRadio = Nothing
    End Sub

    ''' <summary>
    ''' Bound to both radio buttons, so switching mode from either side refreshes which controls can
    ''' be edited.
    ''' </summary>
    Private Sub rbUtiliserPortCom_CheckedChanged(sender As Object, e As EventArgs) Handles rbUtiliserPortCom.CheckedChanged, _
                                                                                           rbUtilserReseau.CheckedChanged
        lblPortCom.Enabled = rbUtiliserPortCom.Checked
        cbPortCom.Enabled = rbUtiliserPortCom.Checked

        lblAdresseDistante.Enabled = rbUtilserReseau.Checked
        ipAdresseDistante.Enabled = rbUtilserReseau.Checked
        lblPortLocal.Enabled = rbUtilserReseau.Checked
        numPortLocal.Enabled = rbUtilserReseau.Checked
        lblPortDistant.Enabled = rbUtilserReseau.Checked
        numPortDistant.Enabled = rbUtilserReseau.Checked
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        EcrireDonnees()
    End Sub
End Class
