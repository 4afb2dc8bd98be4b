' Declares an empty command class in the runtime namespace, with no members.
Namespace TBG.Runtimes
Public Class CCommands

End Class
End Namespace
