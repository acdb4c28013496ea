Imports System.Windows
Imports System.Windows.Controls.Primitives.ToggleButton

Class SetupWindow
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub buttonNext_Click(sender As Object, e As RoutedEventArgs)
        If My.Computer.Network.IsAvailable Then
            System.Diagnostics.Process.Start("http://downloads.example/SetupFiles/")
        Else
            ' The white OfflineWindow grid is declared after Welcome in the same cell, so showing
            ' it covers the welcome page.
            Me.OfflineWindow.Visibility = Visibility.Visible
        End If
    End Sub
End Class
