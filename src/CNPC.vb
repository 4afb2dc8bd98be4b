Public Class CNPC
    Public Structure s_Information
        Dim Name As String
        Dim Category As String
        Dim Dialog As s_dialog
        Dim Description As String
    End Structure
    Public Information As s_Information
    Public Structure s_dialog
        Public Name As String
        Public Category As String
        Public Dialog As String
        Public OneShotDialog As Boolean 'Are you able to take only one item/determine one course of action?
        '^ IE, A NPC that gives you 100 gold for each unique puzzle solved etc..
        'To avoid abuse you may only seek 100 coins from said NPC once.
        Public Executed_Command As ArrayList
        Public Executed_Dialog As ArrayList
        Public Executed_DialogCategory As ArrayList
        Public InitialDialog As Boolean 'True if this is the initial dialog to be loaded on scene load.

        'The below 3 command arrays shall be loaded sequentailly, this
        'means Executed_Command(0) = The command to be executed when beginning
        'Executed_Command(1) = The command to be executed if choice 1 chosen etc.
        Public Sub InitArrays()
            Executed_Command = New ArrayList
            Executed_Dialog = New ArrayList
            Executed_DialogCategory = New ArrayList
        End Sub
    End Structure
    ''' <summary>
    ''' Returns without any message when the name is empty. The file goes under
    ''' Projects\&lt;ProjectName&gt;\NPC\&lt;Category&gt;\.
    ''' </summary>
    Public Sub Save()
        If Information.Name = "" Then
            Exit Sub
        End If
        Dim m_FileManager As New TBG.Utility.CFileManager
        m_FileManager.FoundFiles.Add("Name=" & Information.Name)
        m_FileManager.FoundFiles.Add("Category=" & Information.Category)
        m_FileManager.FoundFiles.Add("Description=" & Information.Description)
        m_FileManager.FoundFiles.Add("InitialDialog=" & Information.Dialog.Name)
        m_FileManager.FoundFiles.Add("InitialCategory=" & Information.Dialog.Category)
        m_FileManager.FoundFiles.Add("bInitialDialog=" & Information.Dialog.InitialDialog)
        m_FileManager.SaveFile(Information.Name, "Projects\" & ProjectName & "\NPC\" & Information.Category & "\")
    End Sub
    ''' <summary>
    ''' Reads the NPC file first, then the dialog file that it names. Information is replaced with a
    ''' fresh structure, so nothing from an earlier load remains in it.
    ''' </summary>
    Public Sub Load(ByVal NPC_Name As String, ByVal NPC_Category As String)
        Dim m_FileManager As New TBG.Utility.CFileManager
        Dim Data As String
        Information = New s_Information
        ' A new structure holds Nothing for the three dialog lists until InitArrays creates them.
        Information.Dialog.InitArrays()
        m_FileManager.LoadFile(NPC_Name, "Projects\" & ProjectName & "\NPC\" & NPC_Category)
        ' Each Substring offset equals the length of its key, e.g. "Description=" is 12
        ' characters. A line that matches no key is taken as dialog text, and the last such line
        ' wins.
        For Each Data In m_FileManager.FoundFiles
            If Data.StartsWith("Name=") Then
                Information.Name = Data.Substring(5)
            ElseIf Data.StartsWith("Category=") Then
                Information.Category = Data.Substring(9)
            ElseIf Data.StartsWith("Description=") Then
                Information.Description = Data.Substring(12)
            ElseIf Data.StartsWith("InitialDialog=") Then
                Information.Dialog.Name = Data.Substring(14)
            ElseIf Data.StartsWith("InitialCategory=") Then
                Information.Dialog.Category = Data.Substring(16)
            ElseIf Data.StartsWith("bInitialDialog=") Then
                ' CBool accepts the True or False that Save writes. Any other text throws.
                Information.Dialog.InitialDialog = CBool(Data.Substring(15))
            Else
                Information.Dialog.Dialog = Data
            End If
        Next

        ' This must follow the first loop, because the dialog's name and category come from its
        ' InitialDialog= and InitialCategory= lines.
        m_FileManager.LoadFile(Information.Dialog.Name, "Projects\" & ProjectName & "\Dialogs\" & Information.Dialog.Category)
        For Each Data In m_FileManager.FoundFiles
            If Data.StartsWith("DialogName=") Then
                Information.Dialog.Name = Data.Substring(11)
            ElseIf Data.StartsWith("DialogCategory=") Then
                Information.Dialog.Category = Data.Substring(15)
            ElseIf Data.StartsWith("Command=") Then
                ' Commands, dialogs and categories are appended in file order, so entry i in each
                ' list belongs to the same step.
                Information.Dialog.Executed_Command.Add(Data.Substring(8))
            ElseIf Data.StartsWith("Dialog=") Then
                Information.Dialog.Executed_Dialog.Add(Data.Substring(7))
            ElseIf Data.StartsWith("Category=") Then
                Information.Dialog.Executed_DialogCategory.Add(Data.Substring(9))
            Else
                Information.Dialog.Dialog = Data
            End If
        Next

    End Sub
End Class
