' Keeps one skill's settings and moves them between memory and disk. Save writes them as
' "Key=value" lines through a file manager into a file named after the skill in the project's
' Skills\<category> folder, and writes any description to a second file with a "_Description"
' suffix. Load reads the same keys back by prefix from either the project folder or the running
' game's folder, then reads the description file if it exists. SaveXML writes an XML file that
' holds only the name and explanation.
Imports System.Xml

Public Class CSkills
    ''' <summary>
    ''' Load turns the stored text into this enum with CInt, so the stored value must be a number:
    ''' "EvadeMessage=1" gives Dodged. Renumbering the members changes what existing files mean.
    ''' </summary>
    Enum E_EVADE_MESSAGE
        Missed = 0
        Dodged = 1
        Failed = 2
    End Enum
    Structure s_Information
        Dim Name As String
        Dim Classification As String
        Dim Category As String
        Dim MPCost As Integer
        Dim Explanation As String
        Dim Description As String
    End Structure
    Structure s_Attributes
        Dim Sword As Boolean
        Dim Spear As Boolean
        Dim Bow As Boolean
        Dim Flame As Boolean
        Dim Cold As Boolean
        Dim Ice As Boolean
        Dim Thunder As Boolean
        Dim Wind As Boolean
        Dim Magic As Boolean
        Dim Dark_Magic As Boolean
        Dim White_Magic As Boolean
        Dim Earth As Boolean
        Dim Water As Boolean
        Dim Knife As Boolean
        Dim Shock As Boolean
        Dim Holy As Boolean

        Dim Attack As Boolean
        Dim Defense As Boolean
        Dim Agility As Boolean
        Dim Strength As Boolean
        Dim Power As Boolean
    End Structure
    Structure s_rates
        Dim Success As Integer
        Dim Damage As Integer
    End Structure
    Structure s_status_down
        Dim HP As Boolean
        Dim MP As Boolean
        Dim Agility As Boolean
        Dim Strength As Boolean
        Dim Defense As Boolean
        Dim Power As Boolean
    End Structure

    ''' <summary>
    ''' Both lists hold free-text entries, one "Attribute=" or "Condition=" line each in the skill
    ''' file. Load clears them before refilling, so a reload does not duplicate entries.
    ''' </summary>
    Public Attributes As New ArrayList
    Public Conditions As New ArrayList

    Public Information As s_Information
    Public Rates As s_rates

    Public EvadeMessage As E_EVADE_MESSAGE
    Public Status_Down As s_status_down
    ''' <summary>
    ''' Builds a CSkill root holding one Skill element whose name and Explanation attributes carry
    ''' those two fields, and writes no other field. The path is relative, so it resolves against
    ''' the current directory, and XmlDocument.Save throws if the folder does not exist.
    ''' </summary>
    Public Sub SaveXML()
        Dim NODERoot As XmlNode
        Dim NODELine As XmlNode
        Dim AttribTMP As XmlAttribute

        Dim XMLDoc As New XmlDocument
        NODERoot = XMLDoc.CreateElement("CSkill")
        XMLDoc.AppendChild(NODERoot)


        NODELine = XMLDoc.CreateElement("Skill")
        AttribTMP = XMLDoc.CreateAttribute("name")
        AttribTMP.Value = Information.Name
        NODELine.Attributes.Append(AttribTMP)

        AttribTMP = XMLDoc.CreateAttribute("Explanation")
        AttribTMP.Value = Information.Explanation
        NODELine.Attributes.Append(AttribTMP)


        XMLDoc.DocumentElement.AppendChild(NODELine)



        XMLDoc.Save("Projects\" & Startup.ProjectName & "\Skills\" & Information.Category & "\" & Information.Name & ".xml")

    End Sub
    ''' <summary>
    ''' Lines are queued in FoundFiles and written in one SaveFile call, with the skill name as the
    ''' file name. Load matches lines by prefix, so their order is not relied on when reading.
    ''' Booleans are concatenated as text, for example "StatusHP=True".
    ''' </summary>
    Public Sub Save()
        Dim FileMan As New TBG.Utility.CFileManager
        FileMan.FoundFiles.Add("Name=" & Information.Name)
        FileMan.FoundFiles.Add("Explanation=" & Information.Explanation)
        FileMan.FoundFiles.Add("EvadeMessage=" & EvadeMessage)
        FileMan.FoundFiles.Add("MPCost=" & Information.MPCost)

        FileMan.FoundFiles.Add("StatusHP=" & Me.Status_Down.HP)
        FileMan.FoundFiles.Add("StatusMP=" & Me.Status_Down.MP)
        FileMan.FoundFiles.Add("StatusAgility=" & Me.Status_Down.Agility)
        FileMan.FoundFiles.Add("StatusDefense=" & Me.Status_Down.Defense)
        FileMan.FoundFiles.Add("StatusStrength=" & Me.Status_Down.Strength)
        FileMan.FoundFiles.Add("StatusPower=" & Me.Status_Down.Power)

        FileMan.FoundFiles.Add("SuccessRate=" & Me.Rates.Success)
        FileMan.FoundFiles.Add("DamageRate=" & Me.Rates.Damage)

        ' Each list entry becomes its own line, so a skill with two conditions writes two
        ' "Condition=" lines.
        For Each Condition As String In Conditions
            FileMan.FoundFiles.Add("Condition=" & Condition)
        Next
        For Each Attrib As String In Attributes
            FileMan.FoundFiles.Add("Attribute=" & Attrib)
        Next

        FileMan.SaveFile(Information.Name, "Projects\" & Startup.ProjectName & "\Skills\" & Information.Category)

        ' An unset or empty description writes no description file, because VB compares Nothing as
        ' equal to the empty string.
        If Information.Description = Nothing Or Information.Description = "" Then
        Else
            ' A fresh file manager is used so the description file holds only the description text
            ' and none of the key lines above.
            FileMan = New TBG.Utility.CFileManager
            FileMan.FoundFiles.Add(Information.Description)
            FileMan.SaveFile(Information.Name & "_Description", "Projects\" & Startup.ProjectName & "\Skills\" & Information.Category)
        End If
    End Sub
    ''' <summary>
    ''' With the default False the folder is the published game's Skills folder.
    ''' </summary>
    Public Sub Load(ByVal Name As String, ByVal Category As String, Optional ByVal bNeedsProjectsFolder As Boolean = False)
        Dim Fileman As New TBG.Utility.CFileManager
        Dim Folder As String

        ' True builds the path from the install directory and the Projects\<ProjectName> folder.
        ' False builds it from the runtime's project directory.
        If bNeedsProjectsFolder = True Then
            Folder = Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\" & Category & "\"
        Else
            Folder = Startup.Runtime.ProjectDirectory & "Skills\" & Category & "\"
        End If
        Fileman.LoadFile(Name, Folder)
        ' Only the two lists and the description are reset. The name, cost, rates, status flags
        ' and evade message keep their earlier values when the file lacks that key.
        Conditions.Clear()
        Attributes.Clear()
        Information.Description = ""
        For Each Line As String In Fileman.FoundFiles
            ' Each Substring index equals its prefix length: "MPCost=" is 7 characters, so
            ' "MPCost=12" yields "12". Renaming a key means changing both the prefix and the
            ' index.
            If Line.StartsWith("Name=") Then
                Information.Name = Line.Substring(5)
            End If
            If Line.StartsWith("Explanation=") Then
                Information.Explanation = Line.Substring(12)
            End If
            If Line.StartsWith("EvadeMessage=") Then
                EvadeMessage = CInt(Line.Substring(13))
            End If
            If Line.StartsWith("MPCost=") Then
                ' Numeric and Boolean fields are assigned from text by implicit conversion, so a
                ' malformed value such as "MPCost=abc" throws.
                Information.MPCost = Line.Substring(7)
            End If

            If Line.StartsWith("StatusHP=") Then
                Status_Down.HP = Line.Substring(9)
            End If
            If Line.StartsWith("StatusMP=") Then
                Status_Down.MP = Line.Substring(9)
            End If
            If Line.StartsWith("StatusAgility=") Then
                Status_Down.Agility = Line.Substring(14)
            End If
            If Line.StartsWith("StatusDefense=") Then
                Status_Down.Defense = Line.Substring(14)
            End If
            If Line.StartsWith("StatusStrength=") Then
                Status_Down.Strength = Line.Substring(15)
            End If
            If Line.StartsWith("StatusPower=") Then
                Status_Down.Power = Line.Substring(12)
            End If

            If Line.StartsWith("SuccessRate=") Then
                Rates.Success = Line.Substring(12)
            End If
            If Line.StartsWith("DamageRate=") Then
                Rates.Damage = Line.Substring(11)
            End If

            ' Conditions and attributes are appended to the lists emptied above.
            If Line.StartsWith("Condition=") Then
                Conditions.Add(Line.Substring(10))

            End If
            If Line.StartsWith("Attribute=") Then
                Attributes.Add(Line.Substring(10))

            End If
        Next
        ' Category comes from the argument and not from the file, so Save afterwards writes to the
        ' same category folder name the skill was loaded from.
        Information.Category = Category
        ' The description file is optional; without it, Description stays the empty string set
        ' before the loop.
        If IO.File.Exists(Folder & Name & "_Description") = True Then
            Fileman.LoadFile(Name & "_Description", Folder)
            For Each Line As String In Fileman.FoundFiles
                ' Each line gets a line break appended.
                Information.Description = Information.Description & Line & vbCrLf
            Next
        End If
    End Sub
End Class
