Imports TBGEngine.TBG.Utility

''' <summary>
''' Main project window. The current project lives in Startup rather than on this form. The settings
''' boxes write into Startup as they change, and Save, Test and Publish read from it.
''' </summary>
Public Class frmEditor
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the project list from the folders under Projects, taking each folder name as a project
    ''' name.
    ''' </summary>
    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFileManager As New CFileManager
        Dim str As String
        'Load the project editor requirements

        Startup.Log("Checking for needed directories.", False)
        ' The first-startup message appears whenever DirectoriesExist returns True. This form
        ' creates no folders itself.
        If myFileManager.DirectoriesExist() Then
            'Dirs needed are missing, create them. 
            Startup.Log("Creating required directories.", False)
            Windows.Forms.MessageBox.Show("Welcome to the TBG Engine. This appears to be the first time you have started the engine. The needed directories have been created.", "First Startup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'Load the projects list. 
        'CODE CHANGE: Changed project listing to search for folders in the directory.
        'This is done because of the new directory structure where there is a project folder that holds information.
        Startup.Log("Searching for project files.", False)
        myFileManager.FindFolders("Projects")

        'Loop through the project files found
        For Each str In myFileManager.FoundFolders
            Startup.Log("Adding project " & str & " to projects list.", False)
            Me.lstProjects.Items.Add(str)
        Next

        Me.Text = "TBG Engine 1.3Pre-Alpha"
        Startup.Log("Development Environment startup completed.", False)
    End Sub

    ''' <summary>
    ''' Creates a project folder with its category subfolders and makes it the current project. It
    ''' writes the .information file right away, so the project can be loaded again before any Save.
    ''' </summary>
    Private Sub mnuProjectNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectNew.Click
        'Create a new project
        Dim strProjectName As String = "New Project"
        Dim strAuthorName As String
        Dim myFileManager As CFileManager

        Startup.Log("New project requested.", False)
        strProjectName = InputBox("Enter the name of your project", "New Project", strProjectName)

        ' InputBox returns an empty string on Cancel, so Cancel and a blank name both stop here
        ' before anything is created.
        If strProjectName = "" Then Exit Sub
        ' An existing project keeps its folder and settings; it is loaded from the list instead.
        If System.IO.Directory.Exists(Startup.InstallDirectory & "Projects\" & strProjectName) Then
            Windows.Forms.MessageBox.Show("A project named " & strProjectName & " already exists. Load it from the project list instead.", "New Project", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Now ask for the Avaliable Author. 
        strAuthorName = InputBox("Enter your name.", "Author Creation.")

        If strAuthorName = "" Then Exit Sub

        Startup.AuthorName = strAuthorName
        Startup.Log("Project and author information entry completed.", False)

        'Set the working directory for these projects
        Startup.Log("Setting projects work directory.", False)

        'Create the needed directory structure
        Dim strDir As String = Startup.InstallDirectory & "Projects\" & strProjectName
        Startup.Log("Creating project directory structure.", False)
        System.IO.Directory.CreateDirectory(strDir)
        System.IO.Directory.CreateDirectory(strDir & "\Items\")
        System.IO.Directory.CreateDirectory(strDir & "\Worlds\")
        System.IO.Directory.CreateDirectory(strDir & "\NPC\")
        System.IO.Directory.CreateDirectory(strDir & "\Dialogs\")
        System.IO.Directory.CreateDirectory(strDir & "\Monsters\")
        System.IO.Directory.CreateDirectory(strDir & "\Skills\")
        System.IO.Directory.CreateDirectory(strDir & "\Players\")

        Me.lstProjects.Items.Add(strProjectName)

        Startup.Log("Setting project information.", False)

        'Set the project information
        Me.statsProject.Text = "Current Project: " & strProjectName
        Startup.ProjectName = strProjectName
        ' The settings start empty, not with those of the project loaded before.
        Startup.Project = New TBG.CProject
        Me.chkGUIController.Checked = False
        Me.chkDosStyle.Checked = False
        Me.txtNPCDescription.Clear()
        Me.lblStartingRoom.Text = "No starting room found!"
        Startup.ProjectVersion = "V1.0"
        Me.txtVersion.Text = Startup.ProjectVersion
        Me.txtStory.Clear()
        Startup.Project.Messages.InvalidDirection = "Invalid Direction"
        Me.txtInvalidDirection.Text = Startup.Project.Messages.InvalidDirection
        Me.txtAboutProject.Clear()

        myFileManager = New CFileManager
        Startup.Log("Saving project.", False)
        ' FoundFiles holds the lines for SaveFile here. Each key must match a prefix read back in
        ' mnuProjectLoad_Click.
        myFileManager.FoundFiles.Add("ProjectName=" & Startup.ProjectName)
        myFileManager.FoundFiles.Add("AuthorName=" & Startup.AuthorName)
        myFileManager.FoundFiles.Add("ProjectVersion=" & Startup.ProjectVersion)
        myFileManager.FoundFiles.Add("InvalidDirection=" & Startup.Project.Messages.InvalidDirection)
        myFileManager.SaveFile(Startup.ProjectName & ".information", "Projects\" & Startup.ProjectName)

        Me.txtAuthor.Text = Startup.AuthorName
        Me.grpAbout.Text = "About " & Startup.ProjectName & " and credits"
        Me.grpProjectInformation.Text = Startup.ProjectName & " Information"
        Me.mnuPublish.Text = "Publish " & Startup.ProjectName
        Me.mnuTest.Text = "Test " & Startup.ProjectName
        ' The Editors menu starts hidden in the designer. It is shown only once a project is
        ' created or loaded.
        Me.mnuEditors.Visible = True
        Me.lstProjects.Refresh()
        Startup.Log("Project created.", False)
    End Sub

    ''' <summary>
    ''' Deletes the selected project's whole folder tree. It asks first only when that project is
    ''' the loaded one.
    ''' </summary>
    Private Sub mnuProjectDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectDelete.Click
        'Is this a loaded project?
        Dim Answer As DialogResult

        ' With nothing selected, SelectedItem is Nothing, which Visual Basic compares equal to an
        ' empty string, so the check below also covers no selection.
        Startup.Log("Project delete requested.", False)

        'Did the user select a project to delete?
        If Me.lstProjects.SelectedItem = "" Then
            Windows.Forms.MessageBox.Show("You need to select a project from the project list before you can delete it.", "Failed to delete.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Startup.Log("Project deletion cancled due to no project selected.", False)
            Exit Sub
        End If

        'IF this is the currently loaded project.
        If Me.lstProjects.SelectedItem = Startup.ProjectName Then
            Answer = Windows.Forms.MessageBox.Show("You are about to delete a currently loaded project. Is this okay?", "Delete Project", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            'Was the no option chosen?
            If Answer = DialogResult.No Then Exit Sub


        End If
        'Delete the selected project

        Startup.Log("Deleting Project " & Me.lstProjects.SelectedItem & "'s directories and files.", False)
        ' The recursive flag removes every file and subfolder of the project.
        System.IO.Directory.Delete(Startup.InstallDirectory & "Projects\" & Me.lstProjects.SelectedItem, True)
        Windows.Forms.MessageBox.Show("Project deleted.", "Project Deleted.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Is this a current project and You deleated it? IF so, clear the current project.
        If Startup.ProjectName = Me.lstProjects.SelectedItem Then
            Me.statsProject.Text = "No Project Loaded."
            Startup.ProjectName = ""
        End If
        ' The item is removed last because the checks and log lines above read SelectedItem, which
        ' is cleared once the item leaves the list.
        Me.lstProjects.Items.Remove(Me.lstProjects.SelectedItem)
        Startup.Log("Project deleted.", False)
    End Sub

    ''' <summary>
    ''' Saves the project settings through Startup.Project, then writes the story and credits text
    ''' into their own files in the project folder.
    ''' </summary>
    Private Sub mnuProjectSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectSave.Click
        If Startup.ProjectName = "" Then
            Windows.Forms.MessageBox.Show("No project loaded to save.", "Failed to save.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim myFileManager As New CFileManager

        'save the projects information
        Startup.Log("Saving project", False)
        Startup.Project.save()

        'save the projects story file
        Startup.Log("Saving projects story line.", False)
        ' File number 1 is reused for both files, so it must be closed before the next FileOpen;
        ' opening a number still in use raises an error. OpenMode.Output replaces any earlier
        ' contents.
        FileOpen(1, Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".story", OpenMode.Output, OpenAccess.Write)
        ' Print writes the text with no line ending added.
        Print(1, Me.txtStory.Text)
        FileClose(1)

        'Save the projects credits
        Startup.Log("Saving projects credits.", False)
        FileOpen(1, Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".credits", OpenMode.Output, OpenAccess.Write)
        Print(1, Me.txtAboutProject.Text)
        FileClose(1)

        'Update the display to reflect the changes that where made.
        Me.lblStartingRoom.Text = "Starting Room: " & Startup.Project.StartingWorld & "->" & Startup.Project.StartingRoom
        Windows.Forms.MessageBox.Show(Startup.ProjectName & " saved successfully.", "Save completed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.lstProjects.Refresh()
        Startup.Log("Project saved.", False)
    End Sub

    ''' <summary>
    ''' Loads the .information settings of the selected project into Startup and fills the form from
    ''' them. It then reads the story and credits files when they exist.
    ''' </summary>
    Private Sub mnuProjectLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectLoad.Click
        'Load the selected project
        Dim str As String

        'Make sure we got something selected first. 
        If Me.lstProjects.SelectedItem = "" Then
            Windows.Forms.MessageBox.Show("You need to select a project from the project list before you can load it.", "Failed to load", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim myFileManager As New CFileManager

        Startup.Log("Loading project " & Me.lstProjects.SelectedItem, False)
        myFileManager.LoadFile(Me.lstProjects.SelectedItem & ".information", "Projects\" & Me.lstProjects.SelectedItem)
        ' Settings whose keys the file lacks start empty, not with the previous project's values.
        Startup.Project = New TBG.CProject
        Startup.Runtime.bDosMode = False

        'Now load in our data. 
        For Each str In myFileManager.FoundFiles
            ' Each Substring offset equals the length of its prefix, e.g. "ProjectName=" is 12
            ' characters, so a prefix and its offset must change together. Keys not listed are
            ' ignored, and a key that repeats keeps its last value.
            If str.StartsWith("ProjectName=") Then Startup.ProjectName = str.Substring(12)
            If str.StartsWith("AuthorName=") Then Startup.AuthorName = str.Substring(11)
            If str.StartsWith("ProjectVersion=") Then Startup.ProjectVersion = str.Substring(15)
            If str.StartsWith("StartingWorld=") Then Startup.Project.StartingWorld = str.Substring(14)
            If str.StartsWith("StartingRoom=") Then Startup.Project.StartingRoom = str.Substring(13)
            ' CBool raises InvalidCastException for text that is not a Boolean or a number, which
            ' ends the load here.
            If str.StartsWith("UseGUI=") Then Startup.Project.useGUI = CBool(str.Substring(7))
            If str.StartsWith("DosStyle=") Then Startup.Runtime.bDosMode = CBool(str.Substring(9))
            If str.StartsWith("InvalidDirection=") Then Startup.Project.Messages.InvalidDirection = str.Substring(17)
            If str.StartsWith("NPCDescription=") Then Startup.Project.Messages.NPCDescription = str.Substring(15)
        Next

        'Apply the settings. 
        Startup.Log("Load complete. Applying settings.", False)
        Me.statsProject.Text = "Current Project: " & Startup.ProjectName
        Me.txtAuthor.Text = Startup.AuthorName
        Me.txtVersion.Text = Startup.ProjectVersion

        ' Of the settings missing from the file, only this message gets a default.
        If Startup.Project.Messages.InvalidDirection = "" Then Startup.Project.Messages.InvalidDirection = "Invalid Direction!"
        ' Assigning these boxes raises their TextChanged and CheckedChanged handlers, which write
        ' the same values back into Startup.
        Me.txtInvalidDirection.Text = Startup.Project.Messages.InvalidDirection
        Me.txtNPCDescription.Text = Startup.Project.Messages.NPCDescription

        Me.chkGUIController.Checked = Startup.Project.useGUI
        Me.chkDosStyle.Checked = Startup.Runtime.bDosMode

        ' The label reports no starting room only when both parts are empty. With one part set, it
        ' shows that part with an empty side of the arrow.
        If Startup.Project.StartingWorld = "" And Startup.Project.StartingRoom = "" Then
            Me.lblStartingRoom.Text = "No starting room found!"
        Else
            Me.lblStartingRoom.Text = "Starting Room: " & Startup.Project.StartingWorld & "->" & Startup.Project.StartingRoom
        End If

        Windows.Forms.MessageBox.Show(Startup.ProjectName & " loaded successfully.", "Load completed.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Enable access to the tools.
        Startup.Log("Settings applied. Enabling Editors.", False)
        Me.mnuEditors.Visible = True
        Me.grpAbout.Text = "About " & Startup.ProjectName & " and credits"
        Me.grpProjectInformation.Text = Startup.ProjectName & " Information"
        Me.mnuPublish.Text = "Publish " & Startup.ProjectName
        Me.mnuTest.Text = "Test " & Startup.ProjectName

        'Load the project's Story. 
        Startup.Log("Loading " & Startup.ProjectName & "'s Story.", False)

        '********************************************************** 
        'CODE CHANGE: instead of rsdFile.story it is now ProjectName.story
        '**********************************************************

        Me.txtStory.Clear()
        ' The file is checked first because OpenMode.Input raises an error for a missing file.
        If System.IO.File.Exists(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".story") Then
            'Yes, Open up the story file and load it in. 
            FileOpen(1, Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".story", OpenMode.Input, OpenAccess.Read)
            Do While EOF(1) = False
                ' LineInput drops the line ending, so each line gets a line break back. The box ends
                ' with one extra line break after the last line.
                Me.txtStory.Text += LineInput(1) & vbCrLf
            Loop
            FileClose(1)
        Else
            'No, just clear the story box
            Me.txtStory.Clear()
        End If

        Startup.Log("Loading " & Startup.ProjectName & "'s Author information and credits.", False)
        Me.txtAboutProject.Clear()

        '********************************************************** 
        'CODE CHANGE: instead of rsdFile.credits it is now ProjectName.credits
        '**********************************************************

        If System.IO.File.Exists(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".credits") Then
            'Yes, Open up the credits file and load it in.
            FileOpen(1, Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\" & Startup.ProjectName & ".credits", OpenMode.Input, OpenAccess.Read)
            Do While EOF(1) = False
                Me.txtAboutProject.Text += LineInput(1) & vbCrLf
            Loop
            FileClose(1)
        Else
            'NO, just clear the credits box
            Me.txtAboutProject.Clear()
        End If
    End Sub

    Private Sub mnuProjectExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectExit.Click
        'quit the application.
        Startup.Log("Shutting down the Development Environment.", False)
        ' End stops the process at once. Forms get no closing events, so unsaved changes are lost
        ' without a prompt.
        Startup.Log("Shut down completed: " & Date.Now(), False)
        End
    End Sub

    Private Sub txtAuthor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAuthor.KeyDown
        Startup.AuthorName = Me.txtAuthor.Text
    End Sub

    Private Sub txtAuthor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthor.TextChanged
        Startup.AuthorName = Me.txtAuthor.Text
    End Sub

    Private Sub txtVersion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVersion.KeyDown
        ' KeyDown runs before the key changes the text. The TextChanged handler below also copies
        ' the version after the change, so Startup ends up current.
        Startup.ProjectVersion = Me.txtVersion.Text
    End Sub

    ''' <summary>
    ''' Hides this form and waits, with the message loop still running, until the editor is no
    ''' longer visible.
    ''' </summary>
    Private Sub mnuRoomEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoomEditor.Click
        'load room editor.
        Dim X As New frmRoomEditor
        Startup.Log("Loading Room Editor.", False)
        X.Show()
        Me.Hide()

        ' The handler stays on the stack until the editor hides or closes. An editor that never
        ' sets Visible to False leaves this form hidden.
        While X.Visible
            System.Windows.Forms.Application.DoEvents()
        End While
        Startup.Log("Loading Project Editor.", False)
        Me.Show()
    End Sub

    Private Sub mnuItemEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemEditor.Click
        'Load the item editor
        Dim X As New frmItemEditor
        Startup.Log("Loading Item Editor.", False)
        X.Show()
        Me.Hide()

        While X.Visible
            System.Windows.Forms.Application.DoEvents()
        End While
        Startup.Log("Loading Project Editor.", False)
        Me.Show()
    End Sub

    Private Sub mnuDocumentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumentation.Click
        Windows.Forms.MessageBox.Show("Documentation is currently not being shipped with the engine. Please refer to the website for instructions on how to use the engine or the available demo 'Kingdom of adriana'", "Documentation.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Windows.Forms.MessageBox.Show("Text Base Gaming Engine." & vbCr & "Version 1.3Pre-Alpha" & vbCr & "Created by VelroRa" & vbCr & vbCr & "The TBG Engine is a work in progress development environment that helps simplify the development of text based games. The goal of the TBG engine is to allow developers to create their own complete text based game without ever needing to write a single line of code! The TBG engine is a free game engine and you can distribute your projects for free  without hafting to pay any sort of fee. Any project that is developed with the TBG engine will need to be distributed with the .NET framework Version 1.1.", "About TBG Engine", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub mnuNPCEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNPCEditor.Click
        Dim X As New frmNPC
        Startup.Log("Loading NPC Editor.", False)
        X.Show()
        Me.Hide()

        While X.Visible
            System.Windows.Forms.Application.DoEvents()
        End While
        Startup.Log("Loading Project Editor.", False)
        Me.Show()
    End Sub

    ''' <summary>
    ''' Runs the loaded project inside this process. It returns once the runtime sets
    ''' Startup.Project.bTesting to False.
    ''' </summary>
    Private Sub mnuTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTest.Click
        Dim X As frmStartup

        'Is There a project loaded?
        If Startup.ProjectName = "" Then
            Windows.Forms.MessageBox.Show("You need to load a project first.", "Failed to initialize test engine.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Startup.Log("Test Project Engine initialized.", False)
        Startup.Log("Enabling TBG Runtime Engine.", False)
        ' bTesting must be set before either wait loop below, since each runs until it turns
        ' False.
        Startup.Project.bTesting = True
        Startup.bEngineRunning = True

        If Startup.Runtime.bDosMode = True Then
            Me.Hide()

            'Load the dos style runtime.
            DosRuntime.StartProject()
            ' If the runtime never clears bTesting, this form stays hidden.
            While Startup.Project.bTesting = True
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            'Load the TBG Runtime. 
            X = New frmStartup
            Startup.Log("Loading Runtimes.", False)
            X.Show()
            Me.Hide()
            While Startup.Project.bTesting = True
                System.Windows.Forms.Application.DoEvents()
            End While
            Startup.Log("Test Engine shutdown.", False)
            Startup.Log("Loading projects Editor.", False)
            X.Dispose()
        End If
        Me.Show()
    End Sub

    ''' <summary>
    ''' Copies the project files into a new folder under Published, along with a copy of this
    ''' executable named after the project.
    ''' </summary>
    Private Sub mnuPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPublish.Click
        'Publish the current project
        Dim strPublishPath As String
        Dim projectSearcher As CFileSearcher
        Dim X As System.IO.FileInfo
        Dim i As System.IO.DirectoryInfo
        Dim u As System.IO.DirectoryInfo
        Dim itemSearcher As CFileSearcher
        Dim worldSearcher As CFileSearcher
        Dim npcSearcher As CFileSearcher
        Dim myMonsterSearcher As CFileSearcher
        Dim s As System.IO.FileInfo

        Dim t As System.IO.FileInfo
        Dim skillSearcher As CFileSearcher
        Dim d As System.IO.DirectoryInfo
        Dim dialogSearcher As CFileSearcher
        Dim d2 As System.IO.FileInfo

        'Check for a project loaded
        If Startup.ProjectName = "" Then
            Windows.Forms.MessageBox.Show("Failed to publish project. No project loaded!", "Failed to Publish.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Startup.Log("Publishing Engine Started.", False)
        Startup.Log("Creating needed directories.", False)
        'Ok, Check to see if the Published folder exists. 
        If System.IO.Directory.Exists(Startup.InstallDirectory & "Published") = False Then
            'Create the directory
            System.IO.Directory.CreateDirectory(Startup.InstallDirectory & "Published")
            Startup.Log("Created Directory: " & Startup.InstallDirectory & "\Published", False)
        End If
        'Now create the directory into the published directory that will hold all this games information. 
        strPublishPath = Startup.InstallDirectory & "Published\" & Startup.ProjectName & Format(Date.Now, "yyyyMMdd-HHmmss")

        'Create the directory like the above name
        System.IO.Directory.CreateDirectory(strPublishPath)

        ' The new folder's name joins the project name with the date and time, each part zero
        ' padded, so 1:02:03 gives "-010203". It must be new each time because File.Copy below does
        ' not overwrite.
        Startup.Log("Directory Created: \Published", False)

        'We have created our runtime's location. Now copy all needed files into it. 
        'To do this, we use the CFileSearcher class with the search
        projectSearcher = New CFileSearcher("*.*")

        'Now, start a search 
        Startup.Log("Searching for required project files.", False)
        projectSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName, False)

        'Now, copy everything found into the strPublishPath
        Startup.Log("Copying found files.", False)
        For Each X In projectSearcher.Matches
            ' File.Copy without the overwrite flag raises IOException when the target file already
            ' exists, which stops the publish partway through.
            System.IO.File.Copy(X.FullName, strPublishPath & "\" & X.Name)
            Startup.Log("File Copied: \Published\" & X.Name, False)
        Next
        ' Matches is reused by every search. The loops read its entries as FileInfo after Search
        ' and as DirectoryInfo after Find_Directory, so it is cleared before each search or the
        ' next loop would meet entries of the wrong type.
        projectSearcher.Matches.Clear()

        'Now, create all the needed files from the projects folder
        Startup.Log("Creating project directories and copying project files.", False)

        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Items", True)
        If projectSearcher.Matches.Count > 0 Then
            'Create the items Directory
            System.IO.Directory.CreateDirectory(strPublishPath & "\Items")
            Startup.Log("Directory created: \Published\items", False)
            For Each i In projectSearcher.Matches
                'create this directory
                Startup.Log("Directory Created: \Published\Items\" & i.Name, False)
                System.IO.Directory.CreateDirectory(strPublishPath & "\Items\" & i.Name)
                'Now copy all this items data into it's directory
                itemSearcher = New CFileSearcher("*.*")
                itemSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Items\" & i.Name, False)
                For Each X In itemSearcher.Matches
                    Startup.Log("File copied: \Published\Items\" & i.Name & "\" & X.Name, False)
                    System.IO.File.Copy(X.FullName, strPublishPath & "\Items\" & i.Name & "\" & X.Name)
                Next
                itemSearcher = Nothing
            Next
        End If

        'Next, create the Worlds directory and the subfolders
        projectSearcher.Matches.Clear()
        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Worlds", True)
        If projectSearcher.Matches.Count > 0 Then
            'Create the worlds folder
            System.IO.Directory.CreateDirectory(strPublishPath & "\Worlds")
            Startup.Log("Directory created: \Published\Worlds", False)
            'Create each world's folder and copy it's information into it's folder.
            For Each u In projectSearcher.Matches
                System.IO.Directory.CreateDirectory(strPublishPath & "\Worlds\" & u.Name)
                Startup.Log("Directory created: \Published\Worlds\" & u.Name, False)
                worldSearcher = New CFileSearcher("*.*")
                worldSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Worlds\" & u.Name, False)
                For Each X In worldSearcher.Matches
                    Startup.Log("File Copied: \Published\Worlds\" & u.Name & "\" & X.Name, False)
                    System.IO.File.Copy(X.FullName, strPublishPath & "\Worlds\" & u.Name & "\" & X.Name)
                Next
                worldSearcher = Nothing
            Next
        End If

        'Next, create the NPC directory and the subfolders.
        projectSearcher.Matches.Clear()
        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\NPC", True)
        If projectSearcher.Matches.Count > 0 Then
            'Create the NPC folder
            Startup.Log("Directory created: \Published\NPC", False)
            System.IO.Directory.CreateDirectory(strPublishPath & "\NPC")
            'Create each NPC and copy it's information into it's folder
            For Each i In projectSearcher.Matches
                Startup.Log("Directory Created: \Published\NPC\" & i.Name, False)
                System.IO.Directory.CreateDirectory(strPublishPath & "\NPC\" & i.Name)
                npcSearcher = New CFileSearcher("*.*")
                npcSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\NPC\" & i.Name, False)
                For Each X In npcSearcher.Matches
                    Startup.Log("File copied: \Published\NPC\" & i.Name & "\" & X.Name, False)
                    System.IO.File.Copy(X.FullName, strPublishPath & "\NPC\" & i.Name & "\" & X.Name)
                Next
                npcSearcher = Nothing
            Next
        End If

        'Create the dialog directory and the sub-folders
        projectSearcher.Matches.Clear()
        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Dialogs", True)
        If projectSearcher.Matches.Count > 0 Then
            'Create the dialogs folder
            Startup.Log("Directory Created: \Published\Dialogs", False)
            System.IO.Directory.CreateDirectory(strPublishPath & "\Dialogs")
            'Create all the subfolders and copy information into them.
            For Each d In projectSearcher.Matches
                Startup.Log("Directory Created: \Published\Dialogs\" & d.Name, False)
                System.IO.Directory.CreateDirectory(strPublishPath & "\Dialogs\" & d.Name)
                dialogSearcher = New CFileSearcher("*.*")
                dialogSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Dialogs\" & d.Name, False)
                For Each d2 In dialogSearcher.Matches
                    Startup.Log("File copied: \Published\Dialogs\" & d.Name & "\" & d2.Name, False)
                    System.IO.File.Copy(d2.FullName, strPublishPath & "\Dialogs\" & d.Name & "\" & d2.Name)
                Next
                dialogSearcher = Nothing
            Next
        End If

        'Create the monsters directory and the sub-folders
        projectSearcher.Matches.Clear()
        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Monsters", True)
        If projectSearcher.Matches.Count > 0 Then
            'Create the monster folder
            Startup.Log("Directory created: \Published\Monsters", False)
            System.IO.Directory.CreateDirectory(strPublishPath & "\Monsters")
            'Create all the subfolders and copy the information into them
            For Each u In projectSearcher.Matches
                Startup.Log("Directory created: \Published\Monsters\" & u.Name, False)
                System.IO.Directory.CreateDirectory(strPublishPath & "\Monsters\" & u.Name)
                myMonsterSearcher = New CFileSearcher("*.*")
                myMonsterSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Monsters\" & u.Name, False)
                For Each s In myMonsterSearcher.Matches
                    Startup.Log("File copied: \Published\Monsters\" & u.Name & "\" & s.Name, False)
                    System.IO.File.Copy(s.FullName, strPublishPath & "\Monsters\" & u.Name & "\" & s.Name)
                Next
                myMonsterSearcher = Nothing
            Next
        End If

        'Create the skills folder and the sub folders
        projectSearcher.Matches.Clear()
        projectSearcher.Find_Directory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills", True)
        If projectSearcher.Matches.Count > 0 Then
            'Created the skills folder
            Startup.Log("Directory created: \Published\Skills", False)
            System.IO.Directory.CreateDirectory(strPublishPath & "\Skills")
            'Create all the subfolders and copy the information into them
            For Each d In projectSearcher.Matches
                Startup.Log("Directory created: \Published\Skills\" & d.Name, False)
                System.IO.Directory.CreateDirectory(strPublishPath & "\Skills\" & d.Name)
                skillSearcher = New CFileSearcher("*.*")
                skillSearcher.Search(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\" & d.Name, False)
                For Each t In skillSearcher.Matches
                    Startup.Log("File copied: \Published\Skills\" & d.Name & "\" & t.Name, False)
                    System.IO.File.Copy(t.FullName, strPublishPath & "\Skills\" & d.Name & "\" & t.Name)
                Next
                skillSearcher = Nothing
            Next
        End If

        'Now, copy the runtime, regardless of if it's the base game or if it's another game.
        Startup.Log("Generating runtime: \Published\" & Startup.ProjectName & ".exe", False)
        ' The published game is this same executable, renamed after the project.
        System.IO.File.Copy(System.Windows.Forms.Application.ExecutablePath, strPublishPath & "\" & Startup.ProjectName & ".exe")
        Startup.Log("Project publish completed.", False)
        Startup.Log("Publish Engine Shutting down.", False)
        Windows.Forms.MessageBox.Show("Project " & Startup.ProjectName & " has been published to " & strPublishPath, "Publish Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub txtInvalidDirection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvalidDirection.TextChanged
        Startup.Project.Messages.InvalidDirection = Me.txtInvalidDirection.Text
    End Sub

    Private Sub chkGUIController_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGUIController.CheckedChanged
        Startup.Project.useGUI = Me.chkGUIController.Checked
    End Sub

    Private Sub txtNPCDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPCDescription.TextChanged
        Startup.Project.Messages.NPCDescription = Me.txtNPCDescription.Text
    End Sub

    Private Sub txtVersion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVersion.TextChanged
        Startup.ProjectVersion = Me.txtVersion.Text
    End Sub

    Private Sub mnuMonsterEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMonsterEditor.Click
        'Load the Monster Editor
        Dim X As New frmMonsterEditor
        Startup.Log("Loading Monster Editor.", False)
        X.Show()
        Me.Hide()

        While X.Visible
            System.Windows.Forms.Application.DoEvents()
        End While
        Startup.Log("Loading Project Editor.", False)
        Me.Show()
    End Sub

    Private Sub mnuSkillDesigner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSkillDesigner.Click
        'Load the skill Designer
        Dim X As New frmSkills
        Startup.Log("Loading Skill Designer.", False)
        X.Show()
        Me.Hide()

        While X.Visible
            System.Windows.Forms.Application.DoEvents()
        End While
        Startup.Log("Loading Project Editor.", False)
        Me.Show()
    End Sub

    Private Sub chkDosStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDosStyle.CheckedChanged
        Startup.Runtime.bDosMode = Me.chkDosStyle.Checked
    End Sub
End Class
