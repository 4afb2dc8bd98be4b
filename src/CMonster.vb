' Models one monster: its information, stats, an optional list of skills and whether it can be
' fled from, plus a battle routine that damages the player. Save writes the fields as "Key=value"
' lines through CFileManager and puts the description in a separate "_Description" file in the
' race folder. Load reads both back from the project folder or the published game's folder. Attack
' and UseSkill read Stats and Skills, lower Player's health directly, clamp it at zero and report
' through BattleSystem.sendMessage.
Imports TBGEngine.TBG.Runtimes

Public Class CMonster
    Public Stats As s_Stats
    Public Enum e_Gender
        Male = 0
        Female = 1
        Animal = 2
    End Enum
    Public FormAccess As frmRuntime
    Public Information As s_Information
    ''' <summary>
    ''' Skill and Category are parallel lists: index i of Category holds the category of the skill
    ''' at index i, and Save, Load and UseSkill all rely on this.
    ''' </summary>
    Public Skills As s_skills
    Public Fleeable As Boolean
    Public AttackStatus As String
    Public Structure s_Information
        Dim Name As String
        Dim Gender As e_Gender
        Dim Race As String
        Dim Description As String
        Dim Attack_Message As String
        Dim Death_Message As String
    End Structure
    Public Structure s_Stats
        Dim HP As Integer
        Dim HPMAX As Integer
        Dim MP As Integer
        Dim MPMAX As Integer
        Dim Experiance As Long
        Dim Strength As Integer
        Dim Defense As Integer
        Dim Agility As Integer
        Dim Power As Integer
    End Structure
    Public Structure s_skills
        Dim Skill As ArrayList
        Dim Category As ArrayList
    End Structure
    Private m_form As frmRuntime
    ''' <summary>
    ''' Both constructors create the skill lists, so Load can call Clear and Attack can read Count
    ''' without a null check.
    ''' </summary>
    Sub New(ByVal Owner As frmRuntime)
        FormAccess = Owner
        m_form = FormAccess
        Skills.Skill = New ArrayList
        Skills.Category = New ArrayList
    End Sub
    Sub New()
        FormAccess = Runtime.FormAccess
        ' Load empties these lists before it fills them.
        Skills.Skill = New ArrayList
        Skills.Category = New ArrayList
    End Sub
    Public Sub Save()
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Monsters") Then
            IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Monsters")
        End If
        Dim m_FileManager As New TBG.Utility.CFileManager
        m_FileManager.FoundFiles.Add("Name=" & Information.Name)
        m_FileManager.FoundFiles.Add("Gender=" & Information.Gender)
        m_FileManager.FoundFiles.Add("Race=" & Information.Race)
        m_FileManager.FoundFiles.Add("AttackMessage=" & Information.Attack_Message)
        m_FileManager.FoundFiles.Add("DeathMessage=" & Information.Death_Message)
        m_FileManager.FoundFiles.Add("HP=" & Stats.HP)
        m_FileManager.FoundFiles.Add("HPMAX=" & Stats.HPMAX)
        m_FileManager.FoundFiles.Add("MP=" & Stats.MP)
        m_FileManager.FoundFiles.Add("MPMAX=" & Stats.MPMAX)
        m_FileManager.FoundFiles.Add("Experiance=" & Stats.Experiance)
        m_FileManager.FoundFiles.Add("Strength=" & Stats.Strength)
        m_FileManager.FoundFiles.Add("Agility=" & Stats.Agility)
        m_FileManager.FoundFiles.Add("Defense=" & Stats.Defense)
        m_FileManager.FoundFiles.Add("Power=" & Stats.Power)
        m_FileManager.FoundFiles.Add("Fleeable=" & Fleeable)
        Dim SkillName As String
        ' Each skill is written as a Skill= line followed by its Category= line. The category is
        ' found with IndexOf, which returns the first match, so a skill listed twice gets the
        ' first entry's category both times.
        For Each SkillName In Skills.Skill
            m_FileManager.FoundFiles.Add("Skill=" & SkillName)
            m_FileManager.FoundFiles.Add("Category=" & Skills.Category(Skills.Skill.IndexOf(SkillName)))
        Next
        ' The data file is named after the monster and goes into its race folder. The description
        ' is written separately with PrintLine, which ends it with a line break.
        m_FileManager.SaveFile(Information.Name, "Projects\" & ProjectName & "\Monsters\" & Information.Race & "\")
        FileOpen(1, InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & Information.Race & "\" & Information.Name & "_Description", OpenMode.Output, OpenAccess.Write)
        PrintLine(1, Information.Description)
        FileClose(1)
    End Sub
    Public Sub Load(ByVal Monster As String, ByVal Race As String, Optional ByVal bNeedsProjectsFolder As Boolean = False)
        If Monster = "" Or Race = "" Then Exit Sub
        Skills.Skill.Clear()
        Skills.Category.Clear()
        Information.Description = ""
        Dim m_FileManager As New TBG.Utility.CFileManager
        Dim data As String
        Dim Folder As String = Race
        ' In testing, or when the caller asks, the file is read from the Projects folder.
        ' Otherwise it is read from the published game's Monsters folder.
        If Project.bTesting Or bNeedsProjectsFolder = True Then
            m_FileManager.LoadFile(Monster, InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & Race & "\")
        Else
            Folder = Runtime.ProjectDirectory & "Monsters\" & Race
            m_FileManager.LoadFile(Monster, Folder & "\")
        End If
        ' Keys are matched by prefix with separate Ifs. Every prefix ends in "=", so "HP=" never
        ' matches an "HPMAX=" line. Substring skips exactly the prefix, e.g. "HPMAX=120" gives
        ' "120". Numeric and Boolean fields are converted implicitly, so unreadable text throws.
        For Each data In m_FileManager.FoundFiles
            If data.StartsWith("Name=") Then
                Information.Name = data.Substring(5)
            End If
            If data.StartsWith("Gender=") Then
                Information.Gender = data.Substring(7)
            End If
            If data.StartsWith("Race=") Then
                Information.Race = data.Substring(5)
            End If
            If data.StartsWith("AttackMessage=") Then
                Information.Attack_Message = data.Substring(14)
            End If
            If data.StartsWith("DeathMessage=") Then
                Information.Death_Message = data.Substring(13)
            End If
            If data.StartsWith("HP=") Then
                Stats.HP = data.Substring(3)
            End If
            If data.StartsWith("HPMAX=") Then
                Stats.HPMAX = data.Substring(6)
            End If
            If data.StartsWith("MP=") Then
                Stats.MP = data.Substring(3)
            End If
            If data.StartsWith("MPMAX=") Then
                Stats.MPMAX = data.Substring(6)
            End If
            If data.StartsWith("Experiance=") Then
                Stats.Experiance = data.Substring(11)
            End If
            If data.StartsWith("Strength=") Then
                Stats.Strength = data.Substring(9)
            End If
            If data.StartsWith("Agility=") Then
                Stats.Agility = data.Substring(8)
            End If
            If data.StartsWith("Defense=") Then
                Stats.Defense = data.Substring(8)
            End If
            If data.StartsWith("Power=") Then
                Stats.Power = data.Substring(6)
            End If
            If data.StartsWith("Fleeable=") Then
                Fleeable = data.Substring(9)
            End If
            If data.StartsWith("Skill=") Then
                Skills.Skill.Add(data.Substring(6))
            End If
            If data.StartsWith("Category=") Then
                Skills.Category.Add(data.Substring(9))
            End If
        Next
        ' The description file "<Monster>_Description" sits beside the data file. If it is
        ' missing, FileOpen throws after the stats are already loaded.
        If Project.bTesting Or bNeedsProjectsFolder = True Then
            FileOpen(1, InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & Race & "\" & Monster & "_Description", OpenMode.Input, OpenAccess.Read)
            Do Until EOF(1)
                ' Each line gets a line break appended.
                Information.Description &= LineInput(1) & vbCrLf
            Loop
            FileClose(1)
        Else
            FileOpen(1, Folder & "\" & Monster & "_Description", OpenMode.Input, OpenAccess.Read)
            Do Until EOF(1)
                Information.Description &= LineInput(1) & vbCrLf
            Loop
            FileClose(1)
        End If
    End Sub
    ''' <summary>
    ''' R.Next(0, 50) yields 0 to 49. When the monster has skills, the values 21 to 39 (19 in 50)
    ''' hand the turn to UseSkill and the normal attack is skipped.
    ''' </summary>
    Public Function Attack()
        Dim R As New Random
        Dim num As Integer = R.Next(0, 50)
        If Skills.Skill.Count <> 0 Then
            If num < 40 And num > 20 Then
                UseSkill()
                Exit Function
            End If
        End If
        ' R.Next(-2, 2) gives -2 to 1 and R.Next(0, 4) gives 0 to 3, so Strength moves by -6 to
        ' +3. The player's Agility counts once or twice, since R.Next(1, 3) is 1 or 2.
        Dim atk As Integer = (Stats.Strength) + (R.Next(-2, 2) * R.Next(0, 4))
        Dim def As Integer = (Player.PlayerInformation.Stats.Defense) + (Player.PlayerInformation.Stats.Agility * (R.Next(1, 3)))
        ' Example: Strength 10 with a modifier of -1 × 2 gives atk 8. Defense 3 plus Agility 2 × 1
        ' gives def 5. A random +1 makes total 4, so the player loses 4 HP. A total of zero or
        ' less is a miss and leaves health unchanged.
        Dim total As Integer = (atk - def) + (R.Next(-5, 5))
        If total <= 0 Then
            BattleSystem.sendMessage(Information.Name & "'s attack fails!", False)
        Else
            BattleSystem.sendMessage(Information.Name & "'s damages you for " & total & " hp!", False)
            Player.PlayerInformation.Stats.Health -= total
            If Player.PlayerInformation.Stats.Health <= 0 Then
                Player.PlayerInformation.Stats.Health = 0
            End If
        End If
    End Function
    Public Sub UseSkill()
        Dim R As New Random
        ' The index runs from 0 to Count - 1 and is used for both lists. Attack only calls this
        ' with at least one skill; with an empty list, Item(0) would throw.
        Dim SkillIndex As Integer = R.Next(0, Skills.Skill.Count)
        Skill.Load(Skills.Skill.Item(SkillIndex), Skills.Category.Item(SkillIndex), Project.bTesting)
        ' Skill damage ignores the player's defense. Example: Power 5 and Strength 8 give 13.
        ' Halving gives 6.5, which the Integer assignment rounds to the even 6. A skill damage
        ' rate of 10 then adds 5, for 11.
        Dim damage As Integer = Stats.Power + Stats.Strength
        damage = damage / 2
        damage = damage + (Skill.Rates.Damage * 0.5)
        BattleSystem.sendMessage(Information.Name & " uses " & Skill.Information.Name & " and damages you for " & damage & " hp!", False)
        Player.PlayerInformation.Stats.Health -= damage
        If Player.PlayerInformation.Stats.Health <= 0 Then
            Player.PlayerInformation.Stats.Health = 0
        End If
    End Sub

End Class
