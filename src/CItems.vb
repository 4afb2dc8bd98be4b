' Holds one item definition in ItemData, split into descriptive information, usage effects and
' requirements, and writes it out as text. Save checks the name, then appends one "Key=value" line
' per field to a fresh CFileManager's FoundFiles list. It then passes the item name and the
' caller's category to SaveFile. The enums give the allowed values for where an item can be used,
' how many hands it takes, whom a status effect reaches and whether that effect harms or heals.
Imports TBGEngine.TBG.Runtimes
Namespace TBG.Runtimes
Public Class CItems
    ''' <summary>
    ''' This is the only state the class keeps, and Save reads every field from it, so callers fill
    ''' the nested structures before saving.
    ''' </summary>
    Public ItemData As s_ItemData

    ''' <summary>
    ''' Battle and Field are separate values and Both is a third value, not a combination of bits,
    ''' so checks have to compare against Both explicitly.
    ''' </summary>
    Public Enum E_UseableLocation
        Battle = 0
        Field = 1
        Both = 2
    End Enum
    Public Enum E_NumberOfHands
        OneHand = 0
        TwoHand = 1
    End Enum
    Public Enum E_EffectedObjects
        Player = 0
        Party = 1
        Enemy = 2
        AllEnemies = 3
    End Enum
    Public Enum E_EffectType
        Pain   'Eg, Poison, Apply Sleep, Seizure, etc...
        Healing  'Eg, Restore Health, Cure Poison, etc...
    End Enum
    Public Structure s_ItemData
        Dim ItemInformation As s_Information
        Dim UsageEffects As s_UsageEffects
        Dim ItemRequirements As s_ItemRequirements
    End Structure
    Public Structure s_Information
        Dim PurchaseValue As Integer
        Dim Name As String
        Dim ResellValue As Integer
        Dim Description As String
        Dim OnUsed_Phrase As String
        Dim AddGold As Boolean 'Special items, IE, "Gems"
    End Structure
    Public Structure s_UsageEffects
        Dim Power As Integer
        Dim Power_AddToUser As Boolean
        Dim Agility As Integer
        Dim Defense As Integer
        Dim Health As Integer
        Dim Mana As Integer
        Dim Status_Inflict As Boolean
        Dim Status_EffectedObjects As E_EffectedObjects
        Dim Status_EffectType As E_EffectType
        Dim HealthCost As Integer ' Character's must pay the cost of use IE, a Magic staff that requires 50 mana to cast "Fireball"
        Dim ManaCost As Integer
    End Structure
    Public Structure s_ItemRequirements
        Dim RequiredHealth As Integer
        Dim RequiredMana As Integer
        Dim Max_NumberOf_Uses As Integer ' -1 (Infinite), otherwise any non zero value
        Dim UseableLocation As E_UseableLocation
        Dim EquipeableItem As Boolean
        Dim EquipeableItem_NumberOfHands As E_NumberOfHands
    End Structure
    ''' <summary>
    ''' Category goes to SaveFile unchanged as its second argument, beside the item name; nothing
    ''' here checks or alters it.
    ''' </summary>
    Public Sub Save(ByVal Category As String)
        ' Rejects an empty name and the placeholder "ItemName". VB's = treats Nothing as equal to
        ' "", so an unset name is rejected too, and the user sees a message instead of an
        ' exception.
        If ItemData.ItemInformation.Name = "" Or _
           ItemData.ItemInformation.Name = "ItemName" Then
            MessageBox.Show("Please supply a valid Item name before saving!", "Failed to save.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' FoundFiles serves here as the list of output lines: each entry is one "Key=value" pair,
        ' and Booleans go in as their True/False text.
        Dim m_FileManager As New TBG.Utility.CFileManager
        m_FileManager.FoundFiles.Add("ItemName=" & ItemData.ItemInformation.Name)
        m_FileManager.FoundFiles.Add("ItemDescription=" & ItemData.ItemInformation.Description)
        m_FileManager.FoundFiles.Add("OnUsedPhrase=" & ItemData.ItemInformation.OnUsed_Phrase)
        m_FileManager.FoundFiles.Add("PurchaseValue=" & ItemData.ItemInformation.PurchaseValue)
        m_FileManager.FoundFiles.Add("ResellValue=" & ItemData.ItemInformation.ResellValue)

        m_FileManager.FoundFiles.Add("EquipableItem=" & ItemData.ItemRequirements.EquipeableItem)
        m_FileManager.FoundFiles.Add("NumberOfHands=" & ItemData.ItemRequirements.EquipeableItem_NumberOfHands)
        m_FileManager.FoundFiles.Add("MaxNumberOfUses=" & ItemData.ItemRequirements.Max_NumberOf_Uses)
        m_FileManager.FoundFiles.Add("RequiredHealth=" & ItemData.ItemRequirements.RequiredHealth)
        m_FileManager.FoundFiles.Add("RequiredMana=" & ItemData.ItemRequirements.RequiredMana)
        m_FileManager.FoundFiles.Add("UseableLocation=" & ItemData.ItemRequirements.UseableLocation)

        m_FileManager.FoundFiles.Add("Agility=" & ItemData.UsageEffects.Agility)
        m_FileManager.FoundFiles.Add("Defense=" & ItemData.UsageEffects.Defense)
        m_FileManager.FoundFiles.Add("Health=" & ItemData.UsageEffects.Health)
        m_FileManager.FoundFiles.Add("HealthCost=" & ItemData.UsageEffects.HealthCost)
        m_FileManager.FoundFiles.Add("Mana=" & ItemData.UsageEffects.Mana)
        m_FileManager.FoundFiles.Add("ManaCost=" & ItemData.UsageEffects.ManaCost)
        m_FileManager.FoundFiles.Add("Power=" & ItemData.UsageEffects.Power)
        m_FileManager.FoundFiles.Add("PowerAddToUser=" & ItemData.UsageEffects.Power_AddToUser)
        m_FileManager.FoundFiles.Add("Status_EffectedObjects=" & ItemData.UsageEffects.Status_EffectedObjects)
        m_FileManager.FoundFiles.Add("Status_EffectType=" & ItemData.UsageEffects.Status_EffectType)
        m_FileManager.FoundFiles.Add("Status_Inflict=" & ItemData.UsageEffects.Status_Inflict)

        m_FileManager.FoundFiles.Add("AddGold=" & ItemData.ItemInformation.AddGold)
        ' This is only reached when the name passed the check above, so SaveFile never gets an
        ' empty or placeholder name from here.
        m_FileManager.SaveFile(ItemData.ItemInformation.Name, Category)
    End Sub
End Class
End Namespace
