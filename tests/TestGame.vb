Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes a small project in a new folder and points the engine at it as a test run from the editor
''' does: two rooms of one world joined by a door, a potion to find, an NPC with a greeting, and the
''' player Hero made in the starting room.
''' </summary>
Module TestGame
    Public Function MakeProject() As String
        Dim Root As String = Path.Combine(Path.GetTempPath(), "tbg" & Guid.NewGuid.ToString("N"))
        Dim Dir As String = Root & "/Projects/Demo/"
        Directory.CreateDirectory(Root)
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
        Directory.CreateDirectory(Dir & "Players")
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
    ''' Runs Action while answering the first dialog that opens (a message or an input box) as a
    ''' person would: Typed goes into its text box, then its button for Answer is pressed.
    ''' </summary>
    Public Sub Answering(ByVal Answer As DialogResult, ByVal Typed As String, ByVal Action As Action)
        Dim Before As New ArrayList(Application.OpenForms)
        Dim Clock As New System.Windows.Forms.Timer
        Clock.Interval = 200
        AddHandler Clock.Tick, Sub()
                                   For Each Dialog As Form In Application.OpenForms
                                       If Before.Contains(Dialog) Or Not Dialog.Modal Then Continue For
                                       Clock.Stop()
                                       For Each Box As Control In Descendants(Dialog)
                                           If TypeOf Box Is TextBox Then Box.Text = Typed
                                       Next
                                       Dialog.DialogResult = Answer
                                       Exit For
                                   Next
                               End Sub
        Clock.Start()
        Action()
        Clock.Dispose()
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
