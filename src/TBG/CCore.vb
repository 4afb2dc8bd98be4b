Imports Microsoft.VisualBasic
Imports TBGEngine.TBG.Runtimes
Imports TBGEngine.TBG.Utility

Namespace TBG
Public Class CCore

    Public Sub shutdown()
        Dim Message As DialogResult
        Dim Project As CProject = startup.Project
        ' With no project name set, the process ends at once and no save prompt appears.
        If startup.ProjectName = "" Then
            End
        End If
        Message = MessageBox.Show("Save any changes made to your project?", "Save changes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Both answers end the process with End; only Yes saves the startup project first.
        If Message = DialogResult.Yes Then
            Project.save()
            End
        Else
            End
        End If
    End Sub
End Class


End Namespace
