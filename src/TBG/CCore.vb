Imports Microsoft.VisualBasic
Imports TBGEngine.TBG.Runtimes
Imports TBGEngine.TBG.Utility

Namespace TBG
Public Class CCore

    Public Sub shutdown()
        Dim Message As MsgBoxResult
        Dim Project As CProject = startup.Project
        If startup.ProjectName = "" Then
            End
        End If
        ' The DialogResult is stored as MsgBoxResult. Yes has the same value in both enums, so the
        ' comparison holds.
        Message = MessageBox.Show("Save any changes made to your project?", "Save changes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Message = MsgBoxResult.Yes Then
            Project.save()
            End
        Else
            End
        End If
    End Sub
End Class


End Namespace
