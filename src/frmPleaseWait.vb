' Spinner dialog that checks for a newer release after it has appeared. It closes with OK only if
' the update dialog it opens returns OK. On load a timer is enabled, and its first tick runs
' DoChecks, so the spinner is visible during the check. fmain must be assigned first, because it
' supplies the connection test and the downloads. showuptodate decides whether failures and the
' up-to-date result are shown or passed over silently.
Imports DevComponents.DotNetBar

Public Class frmPleaseWait

    Public fmain As frmMain
    Public showuptodate As Boolean

    Public Sub New()
        InitializeComponent()
        CircularProgress1.IsRunning = True
    End Sub

    Private Sub frmPleaseWait_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
    End Sub

    Public Sub DoChecks()

        If fmain.IsConnectionAvailable() = False Then
            If showuptodate Then
                TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Exclamation, My.Resources.No_Internet_connection_detected__, My.Resources.Lace8_cannot_connect_to_the_internet___ & vbCrLf & vbCrLf & My.Resources.Please_check_your_internet_connection_and_or_try_again_later___, eTaskDialogButton.Ok))
            End If
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Try
                Dim newversion As String = fmain.readwebfile("version.txt")

                ' A result of "ERROR" from readwebfile is treated as a failed download.
                If newversion = "ERROR" Then
                    If showuptodate Then
                        TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Exclamation, My.Resources.Error_Connecting_To_The_Update_Server__, My.Resources.Lace8_cannot_locate__ & vbCrLf & vbCrLf & My.Resources.Please_check_your_internet_connection_and_or_try_again_later___, eTaskDialogButton.Ok))
                    End If
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If

                Dim curversion As String = My.Application.Info.Version.ToString
                ' A remote string that is not a valid version throws here and lands in the Catch
                ' block.
                Dim v1 As New Version(curversion)
                Dim v2 As New Version(newversion)

                If v2.CompareTo(v1) < 1 Then
                    If showuptodate Then
                        TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Information, My.Resources.You_are_up_to_date___, My.Resources.You_are_currently_already_using_the_latest_version_of_Lace8___ & vbCrLf & vbCrLf & My.Resources.Please_check_back__, eTaskDialogButton.Ok))
                        DialogResult = Windows.Forms.DialogResult.Cancel
                        Exit Sub
                    End If
                Else
                    Dim whatsnew As String = fmain.readwebfile("whatsnew.txt")
                    If whatsnew = "ERROR" Then
                        ' A failed whatsnew download still opens the update dialog, with
                        ' placeholder text.
                        whatsnew = "Sorry: Cannot read 'whatsnew' information"
                    End If

                    Dim u As New frmUpdate
                    u.fmain = fmain
                    u.currentversion = curversion
                    u.newversion = newversion
                    u.whatsnew = whatsnew

                    If u.ShowDialog = Windows.Forms.DialogResult.OK Then
                        DialogResult = Windows.Forms.DialogResult.OK
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                If showuptodate Then
                    TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Exclamation, My.Resources.Error_Updating__, My.Resources.Lace8_encountered_an_error_checking_for_updates___ & vbCrLf & vbCrLf & My.Resources.The_error_is____ & ex.Message, eTaskDialogButton.Ok))
                    DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            End Try

            ' Every path that did not Exit Sub reaches this line, including a declined update.
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first stops the check from running again on a later tick.
        Timer1.Enabled = False
        Timer1.Stop()
        DoChecks()
    End Sub

End Class
