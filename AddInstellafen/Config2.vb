' Copies seven stored options between My.Settings and this form's controls: loading fills the
' priority list and six checkboxes, Save writes them back and persists them, and Cancel closes
' without writing.
Imports System

Public Class config2

    Private Sub config2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Priority is stored as a list index, so it must lie within cmbPriority's item range or
        ' the assignment throws.
        cmbPriority.SelectedIndex = My.Settings.Priority
        chkBitReservoir.Checked = My.Settings.BitReservoir
        chkCopyright.Checked = My.Settings.Copyright
        chkEmphasis.Checked = My.Settings.Emphasis
        chkErrorProtection.Checked = My.Settings.ErrorProtection
        chkISO.Checked = My.Settings.ISO
        chkNonOriginal.Checked = My.Settings.NonOriginal

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' With no item selected, SelectedIndex is -1 and that is stored.
        My.Settings.Priority = cmbPriority.SelectedIndex
        My.Settings.BitReservoir = chkBitReservoir.Checked
        My.Settings.Copyright = chkCopyright.Checked
        My.Settings.Emphasis = chkEmphasis.Checked
        My.Settings.ErrorProtection = chkErrorProtection.Checked
        My.Settings.ISO = chkISO.Checked
        My.Settings.NonOriginal = chkNonOriginal.Checked


        ' Without Save, the new values last only for this run.
        My.Settings.Save()

        Me.Close()

    End Sub
End Class
