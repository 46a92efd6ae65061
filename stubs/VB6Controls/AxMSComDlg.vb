' Stand-in for the ActiveX common dialog control (MSComDlg), which can't be had here: it hands
' on to the Windows Forms open-file dialog, and is invisible at run time.
Namespace AxMSComDlg
    Public Class AxCommonDialog
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState As AxHost.State

        Public Property Filter As String

        ' The chosen file; empty when the dialog is cancelled.
        Public Property FileName As String

        Public Sub ShowOpen()
            Using dialog As New OpenFileDialog With {.Filter = Filter}
                FileName = If(dialog.ShowDialog(FindForm()) = DialogResult.OK, dialog.FileName, "")
            End Using
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
