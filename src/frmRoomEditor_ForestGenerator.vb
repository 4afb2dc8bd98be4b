' Builds a rectangular grid of forest rooms from two size combo boxes and a name, saving each room
' as its own file whose doors link to its grid neighbours. Validation checks the name and shows
' the room count, which is the X size times the Y size. Generation runs that check silently, then
' visits each cell, fills a new Room with a random description built from a tree phrase and a
' location phrase, and writes it as Key=Value lines through a file manager. CellFilename names
' both a room's file and its neighbours' door links, so the links match the saved files. The
' shared Room variable is replaced for each cell, so the world name is read once before the loop.
Imports TBGEngine.TBG.Utility

Public Class frmRoomEditor_ForestGenerator
    Private last10Descriptions As New ArrayList

    ''' <summary>
    ''' Only STANDARD_FOREST gets any text from the generators below. The explicit 6 restarts the
    ''' numbering, so SNOWING_FOREST is 7 through EVIL_FOREST at 10.
    ''' </summary>
    Private Enum E_FORESTSTYLE
        STANDARD_FOREST
        RAIN_FOREST
        DESERT_FOREST
        HAUNTED_FOREST

        RAINING_FOREST = 6
        SNOWING_FOREST
        SUNNY_FOREST
        DARK_FOREST
        EVIL_FOREST


    End Enum

    Private Sub btnValidate_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnValidate.Click
        validateForest()

    End Sub

    ''' <summary>
    ''' Chr(13) separates the header, the issue and the suggested fix onto their own lines in the
    ''' error box.
    ''' </summary>
    Private Sub Fail(ByVal Issue As String, ByVal Fix As String)
        MessageBox.Show("Validation Failed!" & _
                        Chr(13) & "Issue: " & Issue & Chr(13) & "Fix: " & Fix, _
                        "Validation Failed", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Returns False only for a missing name, and on success updates the room count label. Sizes
    ''' are not range-checked, and CInt throws if a size box holds text that is not a number.
    ''' </summary>
    Private Function validateForest(Optional ByVal SuppressValidated_Msg As Boolean = False) As Boolean
        ' Only an empty name or a single space is rejected, so a name of two spaces passes.
        If txtName.Text = "" Or txtName.Text = " " Then
            Fail("No Forest name found!", "Assign a name under the Forest Name field.")
            Return False
        End If

        'Calculate the size of this forest
        Dim finalsize As Integer
        ' For example, X = 3 and Y = 4 gives 12 rooms.
        finalsize = CInt(comSizeX.Text)
        finalsize *= CInt(comSizeY.Text)

        lblRooms.Text = "Rooms in forest: " & CStr(finalsize) & " rooms."

        ' The generate button passes True so that generation shows only its own completion
        ' message.
        If SuppressValidated_Msg = False Then
            MessageBox.Show("Validation completed!" & Chr(13) & "No issues where found!", _
                            "Validation", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

        End If


        Return True
    End Function

    Private Sub btnGenerate_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnGenerate.Click

        Dim TargetWorldName As String
        ' Read before the loop, because the loop replaces Room with a fresh object whose World
        ' would otherwise be lost.
        TargetWorldName = Room.Information.World

        lblStatus.Text = "Status: Generating forest...Please wait."

        'First validate to know the sizes and if anything is wrong!
        If validateForest(True) = False Then
            Exit Sub
        End If

        Room.Information.Description = RandomDescription(E_FORESTSTYLE.STANDARD_FOREST)

        'Calculate the size of this forest
        Dim finalsize As Integer
        ' This repeats the product from validateForest, which does not return it, so the progress
        ' bar can use it as its maximum.
        finalsize = CInt(comSizeX.Text)
        finalsize *= CInt(comSizeY.Text)

        ' Value rises by one per room from 0, also in a second generation, so it reaches Maximum
        ' when the last file is saved.
        ForestProgress.Value = 0
        ForestProgress.Maximum = finalsize

        Dim x As Integer
        ' x runs across the columns and y down the rows, both starting at 1, so the filenames and
        ' door links use 1-based coordinates.
        For x = 1 To CInt(comSizeX.Text)
            Dim y As Integer
            For y = 1 To CInt(comSizeY.Text)

                'Create a room object and try to fill it up
                Room = New CRoom()
                ' Every cell gets the same room name, and only the filename tells the cells apart.
                Room.Information.Name = txtName.Text
                Room.Information.Filename = CellFilename(x, y)
                ' No generated cell is marked as the starting room, so StartRoom is written as
                ' False for each one.
                Room.Information.StartingRoom = False
                Room.Information.World = TargetWorldName
                Room.Information.Description = RandomDescription(E_FORESTSTYLE.STANDARD_FOREST)
                ' Doors lead to the neighbouring cells, north being y - 1 and west x - 1; none lead
                ' past the edge.
                If y > 1 Then Room.Information.Doors.North.LinkedRoom = CellFilename(x, y - 1)
                ' In a 3 by 2 forest, cell (1,2) gets a North door to _1x1 and an East door to
                ' _2x2. It gets no South or West door.
                If y < CInt(comSizeY.Text) Then Room.Information.Doors.South.LinkedRoom = CellFilename(x, y + 1)
                If x < CInt(comSizeX.Text) Then Room.Information.Doors.East.LinkedRoom = CellFilename(x + 1, y)
                If x > 1 Then Room.Information.Doors.West.LinkedRoom = CellFilename(x - 1, y)


                ' Each room's lines go into this manager's FoundFiles and are saved under
                ' Projects\<ProjectName>\Worlds\<world>\ using the room's own filename.
                Dim FM As New CFileManager

                'Build the roomdata saving file

                FM.FoundFiles.Add("Roomname=" & Room.Information.Name)
                FM.FoundFiles.Add("Filename=" & Room.Information.Filename)
                FM.FoundFiles.Add("World=" & TargetWorldName)
                FM.FoundFiles.Add("StartRoom=" & CStr(Room.Information.StartingRoom))
                FM.FoundFiles.Add("RoomDescription=" & Room.Information.Description)

                'now the file have been gathid up save the room>

                'save all doors!
                If Room.Information.Doors.North.LinkedRoom <> "" Then
                    ' A door is written only when linked, and always together with its world line,
                    ' so edge rooms simply lack those keys.
                    FM.FoundFiles.Add("DoorNorthLinked=" & Room.Information.Doors.North.LinkedRoom)
                    FM.FoundFiles.Add("DoorNorthLinkedWorld=" & TargetWorldName)
                End If
                If Room.Information.Doors.South.LinkedRoom <> "" Then
                    FM.FoundFiles.Add("DoorSouthLinked=" & Room.Information.Doors.South.LinkedRoom)
                    FM.FoundFiles.Add("DoorSouthLinkedWorld=" & TargetWorldName)
                End If
                If Room.Information.Doors.East.LinkedRoom <> "" Then
                    FM.FoundFiles.Add("DoorEastLinked=" & Room.Information.Doors.East.LinkedRoom)
                    FM.FoundFiles.Add("DoorEastLinkedWorld=" & TargetWorldName)
                End If
                If Room.Information.Doors.West.LinkedRoom <> "" Then
                    FM.FoundFiles.Add("DoorWestLinked=" & Room.Information.Doors.West.LinkedRoom)
                    FM.FoundFiles.Add("DoorWestLinkedWorld=" & TargetWorldName)
                End If

                'Save the room data file
                FM.SaveFile(Room.Information.Filename, "Projects\" & ProjectName & "\Worlds\" & TargetWorldName & "\")

                'Update the progress
                ForestProgress.Value += 1

            Next
        Next

        ' This is reached only after every cell has been saved, which is when the progress bar
        ' equals its maximum.
        lblStatus.Text = "Status: Generation completed!"

        MessageBox.Show("Forest has been generated inside the " & TargetWorldName & " worlds category!", _
                        "Forest Generation Completed.", _
                         MessageBoxButtons.OK, _
                         MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' The file of the forest's room at x, y, which the doors of its neighbours name too.
    ''' </summary>
    Private Function CellFilename(ByVal x As Integer, ByVal y As Integer) As String
        ' For example, a forest named Oak gives the cell at x = 2, y = 3 the file Oak_2x3.
        Return txtName.Text & "_" & CStr(x) & "x" & CStr(y)
    End Function

    ''' <summary>
    ''' Collects candidate sentences for the style and returns one of them. Each call builds its
    ''' trees and location afresh, so neighbouring rooms can read differently.
    ''' </summary>
    Private Function RandomDescription(ByVal ForestType As E_FORESTSTYLE) As String
        Dim AL As New ArrayList

        If ForestType = E_FORESTSTYLE.STANDARD_FOREST Then
            AL.Add("The forest ground is soft, as you step through the grass. The twigs on the ground snap as you place your weight on them. You see " & GenerateTrees(ForestType) & " " & GenerateLocation(ForestType) & ".")

        End If

        Dim rnd As New Random
        ' The upper bound of Next is exclusive. With the single standard sentence this is Next(0,
        ' 0), which returns 0 and so picks that sentence.
        Return AL(rnd.Next(0, AL.Count - 1))
    End Function

    Private Function GenerateTrees(ByVal ForestType As E_FORESTSTYLE) As String
        Dim AL As New ArrayList

        If ForestType = E_FORESTSTYLE.STANDARD_FOREST Then
            'Generating the trees for a standard forest 
            AL.Add("a small tree")
            AL.Add("a mid-sized tree")
            AL.Add("a large tree")
            AL.Add("some trees")
            AL.Add("a fallen tree")

            AL.Add("a small tree with green leaves")
            AL.Add("a small tree with orange leaves")
            AL.Add("a small tree with brown, dieing leaves")
            AL.Add("a small tree with large leaves")
            AL.Add("a small tree with flowers blooming on the edge of the branches")
            AL.Add("A large tree that towers over the forest")

            AL.Add("a mid-sized tree with green leaves")
            AL.Add("a mid-sized tree with orange leaves")
            AL.Add("a mid-sized tree with brown, dieing leaves")
            AL.Add("a mid-sized tree with large leaves")
            AL.Add("a mid-sized tree with flowers blooming on the edge of the branches")

            AL.Add("a large tree with green leaves")
            AL.Add("a large tree with orange leaves")
            AL.Add("a large tree with brown, dieing leaves")
            AL.Add("a large tree with large leaves")
            AL.Add("a large tree with flowers blooming on the edge of the branches")


            AL.Add("a small tree with some broken branches")
            AL.Add("a mid-sized tree with some broken branches")
            AL.Add("a large tree with some broken branches")


        End If

        ' One generator serves every room; new time-seeded ones would repeat the same choice.
        Static rnd As New Random

        ' The standard list holds 24 phrases, so the index ranges from 0 to 23 with every phrase
        ' reachable.
        Return AL(rnd.Next(0, AL.Count))
    End Function

    Private Function GenerateLocation(ByVal foresttype As E_FORESTSTYLE) As String
        Dim AL As New ArrayList
        AL.Add("in front of you")
        AL.Add("to your left")
        AL.Add("to your right")

        ' One generator serves every room; new time-seeded ones would repeat the same choice.
        Static rnd As New Random

        ' The index is one of 0, 1 or 2, and the same three places are used for every style.
        Return AL(rnd.Next(0, AL.Count))

    End Function

    Private Sub frmRoomEditor_ForestGenerator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The initial selections give the room count label a value before the user changes
        ' anything.
        comSizeX.SelectedIndex = 0
        comSizeY.SelectedIndex = 1

        Dim finalsize As Integer
        finalsize = CInt(comSizeX.Text)
        finalsize *= CInt(comSizeY.Text)

        lblRooms.Text = "Rooms in forest: " & CStr(finalsize) & " rooms."

    End Sub
End Class
