''' <summary>
''' A message box that stays above the program's other windows. It may be called from any thread:
''' the box is owned by a hidden top-most window of the calling thread.
''' </summary>
Public Class TopMostMessageBox

    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Using topForm As New Form
            topForm.TopMost = True
            topForm.ShowInTaskbar = False
            topForm.StartPosition = FormStartPosition.Manual
            topForm.Location = New Point(-2000, -2000)
            topForm.Size = New Size(1, 1)
            topForm.Show()
            Return MessageBox.Show(topForm, text, caption, buttons)
        End Using
    End Function
End Class
