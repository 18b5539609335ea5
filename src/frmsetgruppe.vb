''' <summary>
''' Loads group names from Gruppen.txt beside the executable into the combo box, defaults to
''' Allgemein, and Button1 stores the shown text in NeueGruppe and closes.
''' </summary>
Public Class frmsetgruppe

    Private Sub frmsetgruppe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbgruppe.Items.Clear()
        FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
        Do Until EOF(1)
            cmbgruppe.Items.Add(LineInput(1))
        Loop
        FileClose(1)
        cmbgruppe.Text = "Allgemein"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reads Text rather than the selected item, so the Allgemein default is stored even if
        ' nothing is picked.
        NeueGruppe = cmbgruppe.Text
        Me.Close()
    End Sub
End Class
