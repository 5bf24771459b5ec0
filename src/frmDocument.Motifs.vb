Partial Public Class frmDocument

    ''' <summary>
    ''' Opens the wizard that imports old motif files (*.lcm) into this document's motif library.
    ''' </summary>
    Public Sub ImportMotifs()
        Dim frm As New frmImportMotifWizard
        frm.doc = Me
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the motif library to the backup file (*.lmb) chosen in saveMotifDialog.
    ''' </summary>
    Public Sub BackupMotifs()
        If saveMotifDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        MyMotifs.SaveMotifCollection(saveMotifDialog.FileName)
    End Sub

    ''' <summary>
    ''' Reads the backup file chosen in openMotifBackupDialog1, tells what it holds and, once the
    ''' user agrees, makes it the motif library (saved as motifs.xml). A file that gives no
    ''' motifs (unreadable or empty) leaves the library as it is.
    ''' </summary>
    Public Sub RestoreMotifs()
        If openMotifBackupDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim backup As MotifCollection = MotifCollection.LoadDefault(openMotifBackupDialog1.FileName)
        If backup.NumberOfMotifs() = 0 Then
            MessageBoxEx.Show(My.Resources.There_are_no_motifs___, My.Resources.Restore_Motif_Backup__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TaskDialog.Show(New TaskDialogInfo(My.Resources.Restore_Motif_Backup__,
                                              eTaskDialogIcon.Information,
                                              My.Resources.Ready_To_Restore_Motifs__,
                                              My.Resources.This_backup_contains___ & backup.NumberOfMotifs().ToString & My.Resources._motifs_in___ & backup.Folders.Count.ToString & My.Resources._folders___,
                                              eTaskDialogButton.Ok Or eTaskDialogButton.Cancel)) <> eTaskDialogResult.Ok Then Exit Sub
        MyMotifs = backup
        MyMotifs.SaveMotifCollection("")
    End Sub

End Class
