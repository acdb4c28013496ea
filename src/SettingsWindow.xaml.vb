' Shows three stored boolean settings as check boxes. The constructor loads the saved values into
' the boxes, OK writes the box states back and saves them, and Cancel closes the window without
' changing anything.
Imports System.Windows
Imports System.Windows.Controls.Primitives.ToggleButton

Class SettingsWindow
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        HardwareAccelerationCheckBox.IsChecked = My.Settings.EnableHardwareAcceleration
        AudioEnhancerCheckBox.IsChecked = My.Settings.EnableAudioEnhancer
        MegaBassCheckBox.IsChecked = My.Settings.EnableMegaBass
    End Sub

    Private Sub buttonOK_Click(sender As Object, e As RoutedEventArgs)
        My.Settings.EnableHardwareAcceleration = HardwareAccelerationCheckBox.IsChecked
        My.Settings.EnableAudioEnhancer = AudioEnhancerCheckBox.IsChecked
        My.Settings.EnableMegaBass = MegaBassCheckBox.IsChecked
        ' Saving here keeps the changed values for later runs of the application.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub buttonCancel_Click(sender As Object, e As RoutedEventArgs)
        Me.Close()
    End Sub
End Class
