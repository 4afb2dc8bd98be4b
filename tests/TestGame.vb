Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes a small project afresh and points the engine at it as a test run from the editor
''' does: two rooms of one world joined by a door, a potion to find, an NPC with a greeting, and the
''' player Hero made in the starting room.
''' </summary>
Module TestGame
    Public Function MakeProject() As String
        ' The engine's own folder, as in the editor: a test run reads Projects\Demo beside it.
        Dim Root As String = Application.StartupPath
        Dim Dir As String = Root & "/Projects/Demo/"
        If Directory.Exists(Root & "/Projects") Then Directory.Delete(Root & "/Projects", True)
        If Directory.Exists(Root & "/Published") Then Directory.Delete(Root & "/Published", True)
        Directory.SetCurrentDirectory(Root)
        Startup.InstallDirectory = Root & "\"
        Startup.ProjectName = "Demo"
        Startup.ProjectVersion = "V1.0"
        Startup.Project = New TBG.CProject
        Startup.Project.bTesting = True
        Startup.Project.useGUI = True
        Startup.Project.StartingWorld = "Main"
        Startup.Project.StartingRoom = "Hall"
        Startup.Project.Messages.InvalidDirection = "You can't go that way."
        Startup.Runtime.bDosMode = False
        Startup.Runtime.ProjectDirectory = Dir
        Write(Dir & "Demo.information", "ProjectName=Demo", "ProjectVersion=V1.0", "StartingWorld=Main", "StartingRoom=Hall", "UseGUI=True", "DosStyle=False")
        Write(Dir & "Demo.story", "Once upon a time", "there was a hall.")
        Write(Dir & "Demo.credits", "Made by Tester", "Thanks for playing")
        Write(Dir & "Worlds/Main/Hall", "Roomname=Great Hall", "World=Main", "Filename=Hall", "RoomDescription=A cold hall.",
              "DoorNorthLinked=Garden", "DoorNorthLinkedWorld=Main", "DoorNorthDescription=A door leads north.",
              "ItemName=Potion", "ItemCategory=Drinks", "NPCName=Bob", "NPCCategory=People")
        Write(Dir & "Worlds/Main/Garden", "Roomname=Garden", "World=Main", "Filename=Garden", "RoomDescription=Flowers everywhere.",
              "DoorSouthLinked=Hall", "DoorSouthLinkedWorld=Main", "DoorSouthDescription=A door leads south.")
        Write(Dir & "Items/Drinks/Potion", "ItemName=Potion", "OnUsedPhrase=You feel better.", "Health=5",
              "Status_EffectedObjects=0", "Status_EffectType=1", "UseableLocation=2")
        Write(Dir & "NPC/People/Bob", "Name=Bob", "Category=People", "InitialDialog=Greeting", "InitialCategory=Talk", "bInitialDialog=True")
        Write(Dir & "Dialogs/Talk/Greeting", "DialogName=Greeting", "DialogCategory=Talk", "Hello traveller!")
        For Each Folder As String In {"Players", "Monsters", "Skills"}
            Directory.CreateDirectory(Dir & Folder)
        Next
        Startup.Player = New CPlayer
        Startup.Player.Create("Hero")
        Return Dir
    End Function

    Public Sub Write(ByVal File As String, ByVal ParamArray Lines() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(File))
        IO.File.WriteAllLines(File, Lines)
    End Sub

    ''' <summary>
    ''' Shows a runtime window for the loaded player, as frmStartup's Load Player button does.
    ''' </summary>
    Public Function StartRuntime() As frmRuntime
        Dim Window As New frmRuntime
        Window.Show()
        Return Window
    End Function

    ''' <summary>
    ''' Runs Action while answering each dialog that it opens as a person would, one reply a dialog
    ''' in turn: an input box gets the reply typed and OK, a message box the button that the reply
    ''' names, or Yes when it is empty. An error that escapes a handler fails the test.
    ''' </summary>
    Public Sub Answering(ByVal Action As Action, ByVal ParamArray Replies() As String)
        Dim Before As New ArrayList(Application.OpenForms)
        Dim Answered As New ArrayList
        Dim Clock As New System.Windows.Forms.Timer
        Clock.Interval = 100
        AddHandler Clock.Tick, Sub()
                                   For Each Dialog As Form In Application.OpenForms
                                       If Before.Contains(Dialog) Or Answered.Contains(Dialog) Or Not Dialog.Modal Or Answered.Count >= Replies.Length Then Continue For
                                       Dim Reply As String = Replies(Answered.Count)
                                       Answered.Add(Dialog)
                                       Dim Typed As Boolean = False
                                       For Each Box As Control In Descendants(Dialog)
                                           If TypeOf Box Is TextBox Then
                                               Box.Text = Reply
                                               Typed = True
                                           End If
                                       Next
                                       If Typed Then
                                           Dialog.DialogResult = DialogResult.OK
                                       Else
                                           Dialog.DialogResult = [Enum].Parse(GetType(DialogResult), If(Reply = "", "Yes", Reply))
                                       End If
                                       Exit For
                                   Next
                               End Sub
        Dim Errors As New ArrayList
        Dim Escaped As New ThreadExceptionEventHandler(Sub(Sender, E) Errors.Add(E.Exception))
        AddHandler Application.ThreadException, Escaped
        Clock.Start()
        Action()
        Clock.Dispose()
        RemoveHandler Application.ThreadException, Escaped
        Assert.Empty(Errors)
        Assert.Equal(Replies.Length, Answered.Count)
    End Sub

    Private Function Descendants(ByVal Parent As Control) As ArrayList
        Dim All As New ArrayList
        For Each Child As Control In Parent.Controls
            All.Add(Child)
            All.AddRange(Descendants(Child))
        Next
        Return All
    End Function
End Module
