Partial Public Class Role_Access
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the stored flag string for permission code F from the check boxes under top-level
    ''' node i of TV. Each character is "1" for a checked node and "0" for an unchecked one.
    ''' Characters are appended in a fixed order, and that order is the storage layout: the group
    ''' node comes first, then its actions in the order written. Reordering, inserting or removing a
    ''' line inside a branch shifts every later character and changes what a stored string means.
    ''' New actions therefore have to go at the end of a group or under a new code. A known code
    ''' returns one or more characters. An unmatched code, a failed guard or any lookup failure
    ''' returns "".
    ''' </summary>
    Private Function GetString(ByVal F As String, ByVal i As Integer) As String
        ' Every node is found by Name through the string indexer of TreeNodeCollection, which
        ' returns Nothing when no child has that name. Reading Checked on Nothing throws, and the
        ' exception lands in the outer Catch. So a single missing or renamed node discards the
        ' whole string for that code, not just one flag. An index i outside TV.Nodes ends there
        ' too. When two siblings share a name, the first match is used.
        Try
            ' Each ElseIf compares F with one literal, in order from F1, so a late code such as
            ' F291 is tested against every earlier literal first. VB's string = treats Nothing as
            ' an empty string, so an F of Nothing matches no branch. It falls through to the Bank
            ' update and ends with an empty result, just like a code that has no branch.
            If F = "F1" Then
                ' F1 is the check state of top-level node i itself, one character.
                Return If(TV.Nodes(i).Checked, "1", "0")
            ElseIf F = "F2" Then
                ' Single-flag codes like this read only the named node. Its Checked state is
                ' independent of the nodes beneath it, so this flag can differ from the flags that
                ' codes below DEFINE produce.
                Return If(TV.Nodes(i).Nodes("DEFINE").Checked, "1", "0")
            ElseIf F = "F3" Then
                ' F3 is one character for Define_City. Its three subgroups are stored separately
                ' under F4, F5 and F6.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Checked, "1", "0")
            ElseIf F = "F4" Then
                ' Layout for F4 and the other four-character DEFINE groups: position 0 is the
                ' group node, then Add, Del, Edit. Example: group checked, Add checked, Del
                ' unchecked, Edit checked gives "1101".
                Dim str As String = ""
                ' The first flag is assigned rather than appended, so it replaces the empty
                ' initializer and becomes position 0.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Ostan").Checked, "1", "0")
                ' Position 1 is Add. Once this line runs, str already holds two characters. A
                ' failure further down still discards them, because the Catch returns the empty
                ' string rather than the partly built str.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Ostan").Nodes("Define_City_Ostan_Add").Checked, "1", "0")
                ' Position 2 is Del. Example: group checked, Add unchecked, Del checked gives
                ' "101" at this point. Each If adds exactly one character, so a flag's position
                ' equals the number of flag lines above it in this branch.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Ostan").Nodes("Define_City_Ostan_Del").Checked, "1", "0")
                ' Position 3, the last flag of F4, is Edit. If only this node were missing, the
                ' three lookups above would already have succeeded, yet the whole F4 result would
                ' still come back as the empty string.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Ostan").Nodes("Define_City_Ostan_Edit").Checked, "1", "0")
                ' This line is reached only when all four lookups succeed, so an F4 value returned
                ' here is always exactly four characters long.
                Return str
            ElseIf F = "F5" Then
                ' F5 uses the same four-character layout as F4 for Define_City_City.
                Dim str As String = ""
                ' The path is the same as F4 down to Define_City, then goes to Define_City_City in
                ' place of Define_City_Ostan. The = assignment replaces the empty initializer, so
                ' this flag is position 0.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_City").Checked, "1", "0")
                ' Position 1, Add. The lookup is scoped to Define_City_City, so a node with the
                ' same name under another parent is never read here.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_City").Nodes("Define_City_City_Add").Checked, "1", "0")
                ' Position 2, Del. Example: all four nodes present and unchecked gives "0000".
                ' That is a complete F5 result and differs from the empty string returned on
                ' failure.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_City").Nodes("Define_City_City_Del").Checked, "1", "0")
                ' Position 3, Edit. Every line walks the full path again from TV.Nodes(i). Nothing
                ' found by the lines above is reused.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_City").Nodes("Define_City_City_Edit").Checked, "1", "0")
                ' Four characters whenever this branch returns normally.
                Return str
            ElseIf F = "F6" Then
                ' F6 uses the same four-character layout for Define_City_Part.
                Dim str As String = ""
                ' Position 0 of F6 is Define_City_Part. F3 reads the parent Define_City
                ' separately, and the two flags are not tied together by this method.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Part").Checked, "1", "0")
                ' Position 1, Add, looked up under Define_City_Part only.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Part").Nodes("Define_City_Part_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Part").Nodes("Define_City_Part_Del").Checked, "1", "0")
                ' Position 3, Edit. Example: group checked and only Edit checked gives "1001".
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_City").Nodes("Define_City_Part").Nodes("Define_City_Part_Edit").Checked, "1", "0")
                ' Four characters on success. Any missing node on this path gives "" instead.
                Return str
            ElseIf F = "F7" Then
                ' F7 has four characters: group, Add, Del, Edit. The group sits under
                ' Define_People, not Define_City.
                Dim str As String = ""
                ' Position 0 is Define_GroupP, reached through Define_People. Define_People also
                ' holds the groups read by F37, F115, F117 to F120 and F144. If Define_People is
                ' missing, every one of those codes returns the empty string.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_GroupP").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_GroupP").Nodes("Define_GroupP_Add").Checked, "1", "0")
                ' Position 2, Del. This is the same Add, Del, Edit order as the Define_City
                ' groups.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_GroupP").Nodes("Define_GroupP_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_GroupP").Nodes("Define_GroupP_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F8" Then
                ' F8 has two characters: TrazOne, then its Print action. Example: "10" means the
                ' node is checked but Print is not.
                Dim str As String = ""
                ' Position 0 is TrazOne itself, a direct child of DEFINE. TrazTwo under MALIREPORT
                ' is a separate node, read by F98.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("TrazOne").Checked, "1", "0")
                ' Position 1 is TrazOne_Print, looked up only among TrazOne's children.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("TrazOne").Nodes("TrazOne_Print").Checked, "1", "0")
                ' Two characters on success, so the only possible values are "00", "01", "10" and
                ' "11".
                Return str
            ElseIf F = "F9" Then
                ' F9 reads Check_OnTime under KalaOneTime, not KalaOneTime itself. It is one
                ' character.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Checked, "1", "0")
            ElseIf F = "F10" Then
                ' F10 has five characters: group, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 of F10 is Check_OnTime_One, two levels below KalaOneTime. The
                ' Check_OnTime node between them is read only by F9.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_One").Nodes("Check_OnTime_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_One").Nodes("Check_OnTime_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_One").Nodes("Check_OnTime_One_Edit").Checked, "1", "0")
                ' Position 4, Print. Example: group, Add and Print checked, Del and Edit unchecked
                ' gives "11001".
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_One").Nodes("Check_OnTime_One_Print").Checked, "1", "0")
                ' Five characters on success. The extra Print slot makes F10 one character longer
                ' than the DEFINE groups.
                Return str
            ElseIf F = "F11" Then
                ' F11 uses the same five-character layout as F10 for Check_OnTime_Two.
                Dim str As String = ""
                ' Position 0 is Check_OnTime_Two, a sibling of Check_OnTime_One under
                ' Check_OnTime. If Check_OnTime is missing, F9, F10 and F11 all return the empty
                ' string.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_Two").Nodes("Check_OnTime_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_Two").Nodes("Check_OnTime_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_Two").Nodes("Check_OnTime_Two_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Check_OnTime").Nodes("Check_OnTime_Two").Nodes("Check_OnTime_Two_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F12" Then
                ' F12 has five characters, with Save in place of Add: group, Save, Del, Edit,
                ' Print.
                Dim str As String = ""
                ' Position 0 is Kala_OneTime, a direct child of KalaOneTime. It is not under
                ' Check_OnTime, although the F9 to F11 nodes are. Kala_OneTime and KalaOneTime are
                ' different strings, so they resolve to different nodes.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Kala_OneTime").Checked, "1", "0")
                ' Position 1 is Save. Code that reads position 1 as Add, as it does for F10, would
                ' be reading the Save flag here.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Kala_OneTime").Nodes("Kala_OneTime_Save").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Kala_OneTime").Nodes("Kala_OneTime_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Kala_OneTime").Nodes("Kala_OneTime_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("KalaOneTime").Nodes("Kala_OneTime").Nodes("Kala_OneTime_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F13" Then
                ' F13 has four characters: group, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Kala, a direct child of DEFINE.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Kala").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Kala").Nodes("Define_Kala_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Kala").Nodes("Define_Kala_Del").Checked, "1", "0")
                ' Position 3, Edit. Example: group checked with all three actions checked gives
                ' "1111".
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Kala").Nodes("Define_Kala_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F14" Then
                ' F14 has four characters: group, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Vahed, a direct child of DEFINE.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Vahed").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Vahed").Nodes("Define_Vahed_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Vahed").Nodes("Define_Vahed_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Vahed").Nodes("Define_Vahed_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F15" Then
                ' F15 is the Define_Group parent only. Its subgroups are stored under F16 and F17.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Checked, "1", "0")
            ElseIf F = "F16" Then
                ' F16 has four characters: Define_Group_One, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Group_One. Its check is read here, not through F15. So F15
                ' can be "0" while F16 starts with "1".
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_One").Nodes("Define_Group_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_One").Nodes("Define_Group_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_One").Nodes("Define_Group_One_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F17" Then
                ' F17 has four characters: Define_Group_Two, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Group_Two, the second child read under Define_Group.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_Two").Nodes("Define_Group_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_Two").Nodes("Define_Group_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Group").Nodes("Define_Group_Two").Nodes("Define_Group_Two_Edit").Checked, "1", "0")
                ' Four characters on success. F15, F16 and F17 together hold nine Define_Group
                ' flags.
                Return str
            ElseIf F = "F18" Then
                ' F18 has four characters: Define_Anbar, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Anbar, a direct child of DEFINE.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Anbar").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Anbar").Nodes("Define_Anbar_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Anbar").Nodes("Define_Anbar_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Anbar").Nodes("Define_Anbar_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F19" Then
                ' F19 reads through the User node under DEFINE. It has four characters: group,
                ' Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Visitor, one level down through User. If User is missing,
                ' F19 returns the empty string even when Define_Visitor exists elsewhere in the
                ' tree.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("User").Nodes("Define_Visitor").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("User").Nodes("Define_Visitor").Nodes("Define_Visitor_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("User").Nodes("Define_Visitor").Nodes("Define_Visitor_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("User").Nodes("Define_Visitor").Nodes("Define_Visitor_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F20" Then
                ' F20 has four characters: Define_Service, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Service under DEFINE. It is a different node from SERVICE
                ' under ACOUNTING, which F39 reads, because the lookup is scoped to DEFINE.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Service").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Service").Nodes("Define_Service_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Service").Nodes("Define_Service_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Service").Nodes("Define_Service_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F21" Then
                ' F21 is the Define_Daramad parent only. Its subgroups are stored under F22 and
                ' F23.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Checked, "1", "0")
            ElseIf F = "F22" Then
                ' F22 has four characters: Define_Daramad_One, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Daramad_One. Its parent Define_Daramad is F21's single
                ' flag.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_One").Nodes("Define_Daramad_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_One").Nodes("Define_Daramad_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_One").Nodes("Define_Daramad_One_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F23" Then
                ' F23 has four characters: Define_Daramad_Two, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Daramad_Two.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_Two").Nodes("Define_Daramad_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_Two").Nodes("Define_Daramad_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Daramad").Nodes("Define_Daramad_Two").Nodes("Define_Daramad_Two_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F24" Then
                ' F24 is the Define_Charge parent only. Its subgroups are stored under F25 and
                ' F26.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Checked, "1", "0")
            ElseIf F = "F25" Then
                ' F25 has four characters: Define_Charge_One, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Charge_One. Its parent Define_Charge is F24's single flag.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_One").Nodes("Define_Charge_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_One").Nodes("Define_Charge_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_One").Nodes("Define_Charge_One_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F26" Then
                ' F26 has four characters: Define_Charge_Two, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Charge_Two.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_Two").Nodes("Define_Charge_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_Two").Nodes("Define_Charge_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Charge").Nodes("Define_Charge_Two").Nodes("Define_Charge_Two_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F27" Then
                ' F27 is the Define_Amval parent only. Its subgroups are stored under F28 and F29.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Checked, "1", "0")
            ElseIf F = "F28" Then
                ' F28 has four characters: Define_Amval_One, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Amval_One under DEFINE. It is separate from the AMVAL node
                ' under ACOUNTING, which F51 reads.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_One").Nodes("Define_Amval_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_One").Nodes("Define_Amval_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_One").Nodes("Define_Amval_One_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F29" Then
                ' F29 has four characters: Define_Amval_Two, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Amval_Two.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_Two").Nodes("Define_Amval_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_Two").Nodes("Define_Amval_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Amval").Nodes("Define_Amval_Two").Nodes("Define_Amval_Two_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F30" Then
                ' F30 is the Define_Sarmayeh parent only. Its subgroups are stored under F31 and
                ' F32.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Checked, "1", "0")
            ElseIf F = "F31" Then
                ' F31 has four characters: Define_Sarmayeh_One, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Sarmayeh_One. Its parent Define_Sarmayeh is F30's single
                ' flag.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_One").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_One").Nodes("Define_Sarmayeh_One_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_One").Nodes("Define_Sarmayeh_One_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_One").Nodes("Define_Sarmayeh_One_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F32" Then
                ' F32 has four characters: Define_Sarmayeh_Two, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Sarmayeh_Two.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_Two").Nodes("Define_Sarmayeh_Two_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_Two").Nodes("Define_Sarmayeh_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Sarmayeh").Nodes("Define_Sarmayeh_Two").Nodes("Define_Sarmayeh_Two_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F33" Then
                ' F33 has six characters: group, Add, Del, Edit, Change, Print. Manage_Chk_Bank,
                ' together with the groups of F34 and F35, also decides the Bank parent at the end
                ' of the method.
                Dim str As String = ""
                ' Position 0 is Manage_Chk_Bank. This branch returns before the Bank update is
                ' reached, so a call with F33 never changes the Bank parent; only a call that
                ' falls through does. No branch returns the Bank node's own flag.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Nodes("Manage_Chk_Bank_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Nodes("Manage_Chk_Bank_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Nodes("Manage_Chk_Bank_Edit").Checked, "1", "0")
                ' Position 4, Change. This slot exists only in this Bank group.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Nodes("Manage_Chk_Bank_Change").Checked, "1", "0")
                ' Position 5, Print. Example: group and Print checked, everything else unchecked,
                ' gives "100001".
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Nodes("Manage_Chk_Bank_Print").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F34" Then
                ' F34 has four characters: Define_OtherBank, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_OtherBank, one of the three nodes the Bank update combines
                ' with And.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_OtherBank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_OtherBank").Nodes("Define_OtherBank_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_OtherBank").Nodes("Define_OtherBank_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_OtherBank").Nodes("Define_OtherBank_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F35" Then
                ' F35 has four characters: Define_Bank, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Bank, the third node the Bank update requires to be
                ' checked.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_Bank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_Bank").Nodes("Define_Bank_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_Bank").Nodes("Define_Bank_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Bank").Nodes("Define_Bank").Nodes("Define_Bank_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F36" Then
                ' F36 has four characters: Define_Box, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Box under DEFINE. It is separate from the BOX node under
                ' ACOUNTING>BANKBOX, which F53 and F54 read.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Box").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Box").Nodes("Define_Box_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Box").Nodes("Define_Box_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_Box").Nodes("Define_Box_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F37" Then
                ' F37 has six characters: group, Add, Del, Edit, Print, Active. The group node is
                ' Define_Peoples, but its children are named Define_People_.
                Dim str As String = ""
                ' Position 0 is Define_Peoples. The parent is Define_People and the child names
                ' use the prefix Define_People_, so all three spellings have to stay as written.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Nodes("Define_People_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Nodes("Define_People_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Nodes("Define_People_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Nodes("Define_People_Print").Checked, "1", "0")
                ' Position 5, Active. Example: all six checked gives "111111".
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Peoples").Nodes("Define_People_Active").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F38" Then
                ' F38 is the ACOUNTING parent only, one character.
                Return If(TV.Nodes(i).Nodes("ACOUNTING").Checked, "1", "0")
            ElseIf F = "F39" Then
                ' F39 is built in four stages: one constant, nine factor flags, a guarded block of
                ' four, and five parent flags. Only the guarded block can fail without emptying
                ' the whole result.
                Dim str As String = ""
                ' Position 0 is always "0" and reads no node. Factor_n therefore sits at position
                ' n+1 for n from 0 to 8. Dropping this character would shift every later flag of
                ' F39.
                str = "0"
                ' Buy here and BUY further down resolve to the same node, because
                ' TreeNodeCollection matches names without regard to case.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("Buy").Nodes("Factor_0").Checked, "1", "0")
                ' Position 2, Factor_1, still under Buy. Factor_0 to Factor_2 share that parent,
                ' so a missing Buy node empties F39 through the outer Catch.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("Buy").Nodes("Factor_1").Checked, "1", "0")
                ' Position 3, Factor_2, the last factor under Buy.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("Buy").Nodes("Factor_2").Checked, "1", "0")
                ' Position 4, Factor_3, the first factor under SELL. Factor_3 to Factor_5 fill
                ' positions 4 to 6.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SELL").Nodes("Factor_3").Checked, "1", "0")
                ' Position 5, Factor_4.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SELL").Nodes("Factor_4").Checked, "1", "0")
                ' Position 6, Factor_5.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SELL").Nodes("Factor_5").Checked, "1", "0")
                ' Factor_6 sits under DAMAGE, Factor_7 under PISH and Factor_8 under SERVICE. A
                ' flag's position follows the factor number, not the parent node.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Nodes("Factor_6").Checked, "1", "0")
                ' Position 8, Factor_7 under PISH. Factor_6, just above, took position 7.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PISH").Nodes("Factor_7").Checked, "1", "0")
                ' Position 9, Factor_8. After this line str has exactly ten characters, which is
                ' the length PadRight extends from if the first Factor_9 lookup throws.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SERVICE").Nodes("Factor_8").Checked, "1", "0")
                ' This inner Try stops a missing Factor_9 node, or a missing child of it, from
                ' reaching the outer Catch. Without it the whole F39 string would come back empty.
                ' With it, the five parent flags below are still appended. When all four nodes
                ' exist they fill positions 10 to 13.
                Try
                    ' Position 10. Factor_9 sits under DAMAGE, as Factor_6 does. If this lookup
                    ' throws, str still has ten characters and PadRight adds four zeros.
                    str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Nodes("Factor_9").Checked, "1", "0")
                    ' Position 11. If Factor_9 exists but this child is missing, str has eleven
                    ' characters and PadRight adds three zeros.
                    str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Nodes("Factor_9").Nodes("Factor_9_Add").Checked, "1", "0")
                    ' Position 12. Example: Factor_9 and Factor_9_Add checked, Factor_9_Del
                    ' missing. Positions 10 and 11 hold "11", then PadRight writes "00" into
                    ' positions 12 and 13.
                    str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Nodes("Factor_9").Nodes("Factor_9_Del").Checked, "1", "0")
                    ' Position 13. When this line completes, str has fourteen characters and the
                    ' Catch does not run, so PadRight is never applied to a complete block.
                    str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Nodes("Factor_9").Nodes("Factor_9_Edit").Checked, "1", "0")
                Catch ex As Exception
                    ' This is the fallback when any Factor_9 lookup throws. Characters the block
                    ' appended before the failure stay in str, and zeros fill the rest of
                    ' positions 10 to 13.
                    str = str.PadRight(14, "0"c)
                End Try
                ' Five parent flags close F39, in this order: BUY, SELL, DAMAGE, PISH, SERVICE.
                ' Example: with every node present and checked, the result is "0" followed by
                ' eighteen "1"s, nineteen characters in all (1 + 9 + 4 + 5).
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BUY").Checked, "1", "0")
                ' Position 15 is the SELL parent. BUY, at position 14, is written just above.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SELL").Checked, "1", "0")
                ' Position 16 is the DAMAGE parent, which also holds Factor_6 and Factor_9.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DAMAGE").Checked, "1", "0")
                ' Position 17, the PISH parent.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PISH").Checked, "1", "0")
                ' Position 18, the SERVICE parent. These five lookups are outside the inner Try,
                ' so a missing parent here still empties the whole F39 result.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SERVICE").Checked, "1", "0")
                ' str always has nineteen characters here, with or without the Factor_9 fallback,
                ' because both paths leave fourteen before the five parent flags.
                Return str
            ElseIf F = "F40" Then
                ' F40 has eleven characters: ManageFactor, then Del, Show, Edit, PrintFac,
                ' PrintAnbar, PrintFish, AllPrint, SMS, Convert, PrintList. Further ManageFactor
                ' actions are stored under F227, not appended here.
                Dim str As String = ""
                ' Position 0 is ManageFactor, under ACOUNTING>MANAGE. ManageFactorM, a sibling
                ' read by F143, is a separate node.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Checked, "1", "0")
                ' Position 1, Del. No Add slot comes before it in this group.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_Del").Checked, "1", "0")
                ' Position 2, Show.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_Show").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_Edit").Checked, "1", "0")
                ' Position 4, PrintFac.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_PrintFac").Checked, "1", "0")
                ' Position 5, PrintAnbar.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_PrintAnbar").Checked, "1", "0")
                ' Position 6, PrintFish.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_PrintFish").Checked, "1", "0")
                ' Position 7, AllPrint.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_AllPrint").Checked, "1", "0")
                ' Position 8, SMS.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_SMS").Checked, "1", "0")
                ' Position 9, Convert.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_Convert").Checked, "1", "0")
                ' Position 10, PrintList, the last F40 character.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_PrintList").Checked, "1", "0")
                ' Eleven characters on success. Together with F227's three, fourteen ManageFactor
                ' flags are stored across two codes.
                Return str
            ElseIf F = "F41" Then
                ' F41 is the CHECK parent only. Its subgroups are stored under F42 and F43.
                Return If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Checked, "1", "0")
            ElseIf F = "F42" Then
                ' F42 has five characters: ManageChk_Get, Change, Print, State, Edit.
                Dim str As String = ""
                ' Position 0 is ManageChk_Get. Its parent CHECK is F41's single flag.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Get").Checked, "1", "0")
                ' Position 1, Change.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Get").Nodes("ManageChk_Get_Change").Checked, "1", "0")
                ' Position 2, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Get").Nodes("ManageChk_Get_Print").Checked, "1", "0")
                ' Position 3, State.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Get").Nodes("ManageChk_Get_State").Checked, "1", "0")
                ' Position 4, Edit. Edit comes last here, unlike the DEFINE groups.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Get").Nodes("ManageChk_Get_Edit").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F43" Then
                ' F43 uses the same five-character layout as F42 for ManageChk_Pay.
                Dim str As String = ""
                ' Position 0 is ManageChk_Pay, a sibling of ManageChk_Get under CHECK.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Pay").Checked, "1", "0")
                ' Position 1, Change.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Pay").Nodes("ManageChk_Pay_Change").Checked, "1", "0")
                ' Position 2, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Pay").Nodes("ManageChk_Pay_Print").Checked, "1", "0")
                ' Position 3, State.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Pay").Nodes("ManageChk_Pay_State").Checked, "1", "0")
                ' Position 4, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("CHECK").Nodes("ManageChk_Pay").Nodes("ManageChk_Pay_Edit").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F44" Then
                ' F44 is the PAYGET parent only.
                Return If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Checked, "1", "0")
            ElseIf F = "F45" Then
                ' F45 has five characters: DayWork_Get, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 is DayWork_Get under PAYGET. PAYGET also holds the groups of F46,
                ' F47, F151 and F190 to F193.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Get").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Get").Nodes("DayWork_Get_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Get").Nodes("DayWork_Get_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Get").Nodes("DayWork_Get_Edit").Checked, "1", "0")
                ' Position 4, Print. Example: only the group and Print checked gives "10001".
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Get").Nodes("DayWork_Get_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F46" Then
                ' F46 has five characters: DayWork_Pay, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 is DayWork_Pay under PAYGET.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Pay").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Pay").Nodes("DayWork_Pay_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Pay").Nodes("DayWork_Pay_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Pay").Nodes("DayWork_Pay_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_Pay").Nodes("DayWork_Pay_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F47" Then
                ' F47 has five characters: DayWork_PTP, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 is DayWork_PTP under PAYGET.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_PTP").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_PTP").Nodes("DayWork_PTP_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_PTP").Nodes("DayWork_PTP_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_PTP").Nodes("DayWork_PTP_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_PTP").Nodes("DayWork_PTP_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F48" Then
                ' F48 reads under COST and has five characters: DayWork_ChargeK, Add, Del, Edit,
                ' Print.
                Dim str As String = ""
                ' Position 0 is DayWork_ChargeK. COST holds this group and F49's. If COST is
                ' missing, both codes return the empty string.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_ChargeK").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_ChargeK").Nodes("DayWork_ChargeK_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_ChargeK").Nodes("DayWork_ChargeK_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_ChargeK").Nodes("DayWork_ChargeK_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_ChargeK").Nodes("DayWork_ChargeK_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F49" Then
                ' F49 has five characters: DayWork_Charge, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 is DayWork_Charge, a sibling of DayWork_ChargeK. The names differ by
                ' one letter, so the lookup keeps them apart.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_Charge").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_Charge").Nodes("DayWork_Charge_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_Charge").Nodes("DayWork_Charge_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_Charge").Nodes("DayWork_Charge_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("COST").Nodes("DayWork_Charge").Nodes("DayWork_Charge_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F50" Then
                ' F50 has five characters: the DARAMAD node itself, then its direct children Add,
                ' Del, Edit, Print. There is no intermediate group node.
                Dim str As String = ""
                ' Position 0 is the DARAMAD node under ACOUNTING. Define_Daramad under DEFINE,
                ' read by F21 to F23, is a separate node.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DARAMAD").Checked, "1", "0")
                ' Position 1, Add, a direct child of DARAMAD.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DARAMAD").Nodes("DayWork_Daramad_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DARAMAD").Nodes("DayWork_Daramad_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DARAMAD").Nodes("DayWork_Daramad_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("DARAMAD").Nodes("DayWork_Daramad_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F51" Then
                ' F51 has four characters: AMVAL, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is AMVAL itself. The DayWork_Amval_ actions are its direct children,
                ' with no group node in between, just as in F50.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AMVAL").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AMVAL").Nodes("DayWork_Amval_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AMVAL").Nodes("DayWork_Amval_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AMVAL").Nodes("DayWork_Amval_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F52" Then
                ' F52 has four characters: SARMAYEH, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is SARMAYEH itself, with its actions as direct children.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SARMAYEH").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SARMAYEH").Nodes("DayWork_Sarmayeh_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SARMAYEH").Nodes("DayWork_Sarmayeh_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("SARMAYEH").Nodes("DayWork_Sarmayeh_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F53" Then
                ' F53 follows the path BANKBOX, then BOX. It has four characters:
                ' DayWork_AddDecBox, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is DayWork_AddDecBox. Each line here looks up four named levels below
                ' node i before reading Checked.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_AddDecBox").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_AddDecBox").Nodes("DayWork_AddDecBox_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_AddDecBox").Nodes("DayWork_AddDecBox_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_AddDecBox").Nodes("DayWork_AddDecBox_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F54" Then
                ' F54 has four characters: DayWork_BoxBox, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is DayWork_BoxBox, the second group under BOX.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_BoxBox").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_BoxBox").Nodes("DayWork_BoxBox_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_BoxBox").Nodes("DayWork_BoxBox_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BOX").Nodes("DayWork_BoxBox").Nodes("DayWork_BoxBox_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F55" Then
                ' F55 follows the path BANKBOX, then BANK. It has four characters:
                ' DayWork_AddDecBank, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is DayWork_AddDecBank under BANKBOX>BANK. The case-insensitive match
                ' would also accept Bank, but this lookup searches only BANKBOX's children, so
                ' DEFINE>Bank is never reached.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_AddDecBank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_AddDecBank").Nodes("DayWork_AddDecBank_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_AddDecBank").Nodes("DayWork_AddDecBank_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_AddDecBank").Nodes("DayWork_AddDecBank_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F56" Then
                ' F56 has four characters: DayWork_BankBank, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is DayWork_BankBank, the second group under BANK.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_BankBank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_BankBank").Nodes("DayWork_BankBank_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_BankBank").Nodes("DayWork_BankBank_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("BANK").Nodes("DayWork_BankBank").Nodes("DayWork_BankBank_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F57" Then
                ' F57 reads DayWork_BankBox directly under BANKBOX, not under BOX or BANK. It has
                ' four characters.
                Dim str As String = ""
                ' Position 0 is DayWork_BankBox. Its path is one level shorter than F53 to F56, so
                ' a missing BOX or BANK node does not affect F57.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("DayWork_BankBox").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("DayWork_BankBox").Nodes("DayWork_BankBox_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("DayWork_BankBox").Nodes("DayWork_BankBox_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("BANKBOX").Nodes("DayWork_BankBox").Nodes("DayWork_BankBox_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F58" Then
                ' F58 is the ANBARREPORT parent only.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Checked, "1", "0")
            ElseIf F = "F59" Then
                ' F59 has five characters: TranslateOne, Add, Del, Edit, Print.
                Dim str As String = ""
                ' Position 0 is TranslateOne under ANBARREPORT>Translate. TranslateTwo, its
                ' sibling, is read by F196.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateOne").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateOne").Nodes("TranslateOne_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateOne").Nodes("TranslateOne_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateOne").Nodes("TranslateOne_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateOne").Nodes("TranslateOne_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F60" Then
                ' F60 to F67 have two characters each: the report node, then its Print action.
                Dim str As String = ""
                ' Position 0 is Kardexkala under Kardex. Kardex_exp, read by F155, is a different
                ' node.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex").Nodes("Kardexkala").Checked, "1", "0")
                ' Position 1, Kardexkala_Print.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex").Nodes("Kardexkala").Nodes("Kardexkala_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F61" Then
                ' F61 follows the same two-character layout for KardexAnbar, the second report
                ' under Kardex.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex").Nodes("KardexAnbar").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex").Nodes("KardexAnbar").Nodes("KardexAnbar_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F62" Then
                ' F62 is node then Print for MojodyKala under Mojody.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody").Nodes("MojodyKala").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody").Nodes("MojodyKala").Nodes("MojodyKala_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F63" Then
                ' F63 reads MojodyAnbar, the sibling of MojodyKala under Mojody.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody").Nodes("MojodyAnbar").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody").Nodes("MojodyAnbar").Nodes("MojodyAnbar_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F64" Then
                ' F64 reads MojodyRKala under MojodyR. MojodyR and Mojody are different names, so
                ' each report resolves under its own parent.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("MojodyR").Nodes("MojodyRKala").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("MojodyR").Nodes("MojodyRKala").Nodes("MojodyRKala_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F65" Then
                ' F65 reads MojodyRAnbar under MojodyR.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("MojodyR").Nodes("MojodyRAnbar").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("MojodyR").Nodes("MojodyRAnbar").Nodes("MojodyRAnbar_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F66" Then
                ' F66 reads LowBalance under Balance. BalanceKala, read by F68, is a separate
                ' direct child of ANBARREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Balance").Nodes("LowBalance").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Balance").Nodes("LowBalance").Nodes("LowBalance_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F67" Then
                ' F67 reads HightBalance, spelled as written here. A node named any other way
                ' would not match, and this branch would return the empty string.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Balance").Nodes("HightBalance").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Balance").Nodes("HightBalance").Nodes("HightBalance_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F68" Then
                ' F68 to F75 are one character each, read directly under ANBARREPORT.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BalanceKala").Checked, "1", "0")
            ElseIf F = "F69" Then
                ' F69 is a single flag. It returns "1" or "0", or "" if BuyKala is missing.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BuyKala").Checked, "1", "0")
            ElseIf F = "F70" Then
                ' F70, one character for BackBuyKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BackBuyKala").Checked, "1", "0")
            ElseIf F = "F71" Then
                ' F71, one character for SellKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("SellKala").Checked, "1", "0")
            ElseIf F = "F72" Then
                ' F72, one character for BackSellKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BackSellKala").Checked, "1", "0")
            ElseIf F = "F73" Then
                ' F73, one character for DamageKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("DamageKala").Checked, "1", "0")
            ElseIf F = "F74" Then
                ' F74, one character for ServiceKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ServiceKala").Checked, "1", "0")
            ElseIf F = "F75" Then
                ' F75, one character for BarCodeKala.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BarCodeKala").Checked, "1", "0")
            ElseIf F = "F76" Then
                ' F76 is the PEOPLEREPORT parent only.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Checked, "1", "0")
            ElseIf F = "F77" Then
                ' F77 has three characters: Moein_People, Print, SMS.
                Dim str As String = ""
                ' Position 0 is Moein_People under PEOPLEREPORT.
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_People").Checked, "1", "0")
                ' Position 1, Print.
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_People").Nodes("Moein_People_Print").Checked, "1", "0")
                ' Position 2, SMS. Example: node and SMS checked, Print unchecked, gives "101".
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_People").Nodes("Moein_People_SMS").Checked, "1", "0")
                ' Three characters on success.
                Return str
            ElseIf F = "F78" Then
                ' F78 is node then Print for Moein_Kala_People.
                Dim str As String = ""
                ' F78 to F82 have two characters each: the report node, then Print.
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Kala_People").Checked, "1", "0")
                ' Position 1, Print, looked up only under Moein_Kala_People.
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Kala_People").Nodes("Moein_Kala_People_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F79" Then
                ' F79 is node then Print for Moein_Box.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Box").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Box").Nodes("Moein_Box_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F80" Then
                ' F80 is node then Print for Mojody_Box.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Mojody_Box").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Mojody_Box").Nodes("Mojody_Box_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F81" Then
                ' F81 is node then Print for Moein_Bank under PEOPLEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Bank").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Moein_Bank").Nodes("Moein_Bank_Print").Checked, "1", "0")
                Return str
            ElseIf F = "F82" Then
                ' F82 is node then Print for Mojody_Bank.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Mojody_Bank").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Mojody_Bank").Nodes("Mojody_Bank_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F83" Then
                ' F83 has two characters: Daftar_Kol, then BtnSMS. BtnSMS also appears under
                ' Report_GetChk (F90) and PathPeople (F130). Each lookup is scoped to its own
                ' parent, so the same name never reaches the wrong node.
                Dim str As String = ""
                ' Position 0 is Daftar_Kol.
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Daftar_Kol").Checked, "1", "0")
                ' Position 1 is this parent's BtnSMS child.
                str += If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Daftar_Kol").Nodes("BtnSMS").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F84" Then
                ' F84 to F88 are one character each under PEOPLEREPORT.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Daftar_day").Checked, "1", "0")
            ElseIf F = "F85" Then
                ' F85, one character for Report_Charge.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Report_Charge").Checked, "1", "0")
            ElseIf F = "F86" Then
                ' F86 reads Report_Daramd, spelled as written here.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Report_Daramd").Checked, "1", "0")
            ElseIf F = "F87" Then
                ' F87, one character for Report_Amval.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Report_Amval").Checked, "1", "0")
            ElseIf F = "F88" Then
                ' F88 reads Report_sarmayeh. Its lowercase s does not matter, because the lookup
                ' ignores case.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Report_sarmayeh").Checked, "1", "0")
            ElseIf F = "F89" Then
                ' F89 is the MALIREPORT parent only.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Checked, "1", "0")
            ElseIf F = "F90" Then
                ' F90 has two characters: Report_GetChk, then BtnSMS.
                Dim str As String = ""
                ' Position 0 is Report_GetChk under MALIREPORT.
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_GetChk").Checked, "1", "0")
                ' Position 1 is Report_GetChk's own BtnSMS, which is not the child of the same
                ' name under Daftar_Kol.
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_GetChk").Nodes("BtnSMS").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F91" Then
                ' F91 to F94 are one character each under MALIREPORT.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_PayChk").Checked, "1", "0")
            ElseIf F = "F92" Then
                ' F92, one character for Report_BratChk.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_BratChk").Checked, "1", "0")
            ElseIf F = "F93" Then
                ' F93, one character for Report_InfoChk.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_InfoChk").Checked, "1", "0")
            ElseIf F = "F94" Then
                ' F94 reads State_InfoChk. It is still a direct child of MALIREPORT, despite the
                ' different prefix.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("State_InfoChk").Checked, "1", "0")
            ElseIf F = "F95" Then
                ' F95 has four characters. Position 0 is SodFactors. Positions 1 to 3 are Show,
                ' Edit and Print, read from its child SodFactor. SodFactor's own check is not read
                ' here.
                Dim str As String = ""
                ' Position 0 is SodFactors. The three lines below go one level deeper, through
                ' SodFactor.
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Checked, "1", "0")
                ' Position 1, Show. If SodFactor is missing, this line throws and F95 returns the
                ' empty string, even though SodFactors itself was read.
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Nodes("SodFactor").Nodes("SodFactor_Show").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Nodes("SodFactor").Nodes("SodFactor_Edit").Checked, "1", "0")
                ' Position 3, Print.
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Nodes("SodFactor").Nodes("SodFactor_Print").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F96" Then
                ' F96 is one character. The neighbouring F97 and F98 have two characters each:
                ' node, then Print.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("NSod").Checked, "1", "0")
            ElseIf F = "F97" Then
                ' F97 is Sod, then its Print.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Sod").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Sod").Nodes("Sod_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F98" Then
                ' F98 is TrazTwo under MALIREPORT, then its Print.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("TrazTwo").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("TrazTwo").Nodes("TrazTwo_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F99" Then
                ' F99 is the MANAGEREPORT parent only.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Checked, "1", "0")
            ElseIf F = "F100" Then
                ' F100, one character for ControlFactor under MANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ControlFactor").Checked, "1", "0")
            ElseIf F = "F101" Then
                ' F101 and F102 read SELLMANAGEREPORT, although the codes around them read
                ' MANAGEREPORT. A code's number does not imply its branch of the tree.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("FroshUser").Checked, "1", "0")
            ElseIf F = "F102" Then
                ' F102, one character for FroshVisitor under SELLMANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("FroshVisitor").Checked, "1", "0")
            ElseIf F = "F103" Then
                ' F103 goes back to MANAGEREPORT, one character for SumFactor.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("SumFactor").Checked, "1", "0")
            ElseIf F = "F104" Then
                ' F104 has six characters: DelayFactor, Add, Tasveh, Edit, Print, SMS.
                Dim str As String = ""
                ' Position 0 is DelayFactor.
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Nodes("DelayFactor_Add").Checked, "1", "0")
                ' Position 2, Tasveh. It takes the slot that Del holds in most groups.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Nodes("DelayFactor_Tasveh").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Nodes("DelayFactor_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Nodes("DelayFactor_Print").Checked, "1", "0")
                ' Position 5, SMS.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayFactor").Nodes("DelayFactor_SMS").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F105" Then
                ' F105 and F106 are one character each under MANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelaySell").Checked, "1", "0")
            ElseIf F = "F106" Then
                ' F106, one character for TableCost.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("TableCost").Checked, "1", "0")
            ElseIf F = "F107" Then
                ' F107 to F112, F125, F153 and F255 read a top-level child whose Name is CYVOVO.
                ' Only the node's Name matters for the lookup.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("SMS").Checked, "1", "0")
            ElseIf F = "F108" Then
                ' F108 to F110 read the children of SMS, one character each. The SMS node itself
                ' is F107.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("SMS").Nodes("ActiveSMS").Checked, "1", "0")
            ElseIf F = "F109" Then
                ' F109, one character for SendOneSMS.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("SMS").Nodes("SendOneSMS").Checked, "1", "0")
            ElseIf F = "F110" Then
                ' F110, one character for SendGlobalSMS.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("SMS").Nodes("SendGlobalSMS").Checked, "1", "0")
            ElseIf F = "F111" Then
                ' F111 reads InfoCompany, a direct child of CYVOVO, not of SMS.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("InfoCompany").Checked, "1", "0")
            ElseIf F = "F112" Then
                ' F112 reads Backup, also directly under CYVOVO.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("Backup").Checked, "1", "0")
            ElseIf F = "F113" Then
                ' F113 and F114 are one character each under SELLMANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("AllFroshUser").Checked, "1", "0")
            ElseIf F = "F114" Then
                ' F114, one character for AllFroshVisitor.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("AllFroshVisitor").Checked, "1", "0")
            ElseIf F = "F115" Then
                ' F115 has four characters: Define_Part, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is Define_Part under Define_People. Define_City_Part, read by F6, is
                ' a different node.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Part").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Part").Nodes("Define_Part_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Part").Nodes("Define_Part_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Part").Nodes("Define_Part_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F116" Then
                ' F116 has two characters: SodFactor2, then its Print.
                Dim str As String = ""
                ' Position 0 is SodFactor2, a sibling of SodFactor under SodFactors.
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Nodes("SodFactor2").Checked, "1", "0")
                ' Position 1, Print.
                str += If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("SodFactors").Nodes("SodFactor2").Nodes("SodFactor2_Print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F117" Then
                ' F117 is the Define_Driver parent only. Its three subgroups follow as F118 to
                ' F120.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Checked, "1", "0")
            ElseIf F = "F118" Then
                ' F118 has four characters: Define_Driver_R, Add, Del, Edit. F119 and F120 use the
                ' same layout.
                Dim str As String = ""
                ' Position 0 is Define_Driver_R.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_R").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_R").Nodes("Define_Driver_R_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_R").Nodes("Define_Driver_R_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_R").Nodes("Define_Driver_R_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F119" Then
                ' F119 reads Define_Driver_D with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_D").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_D").Nodes("Define_Driver_D_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_D").Nodes("Define_Driver_D_Del").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_D").Nodes("Define_Driver_D_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F120" Then
                ' F120 reads Define_Driver_Car with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_Car").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_Car").Nodes("Define_Driver_Car_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_Car").Nodes("Define_Driver_Car_Del").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_Driver").Nodes("Define_Driver_Car").Nodes("Define_Driver_Car_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F121" Then
                ' F121 has six characters: ExitFactor, Add, Edit, DelExit, DelFactor, Change.
                Dim str As String = ""
                ' Position 0 is ExitFactor under MANAGEREPORT.
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Nodes("ExitFactor_Add").Checked, "1", "0")
                ' Position 2, Edit. It comes before both delete actions.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Nodes("ExitFactor_Edit").Checked, "1", "0")
                ' Position 3, DelExit.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Nodes("ExitFactor_DelExit").Checked, "1", "0")
                ' Position 4, DelFactor.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Nodes("ExitFactor_DelFactor").Checked, "1", "0")
                ' Position 5, Change. Example: only DelExit checked gives "000100".
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ExitFactor").Nodes("ExitFactor_Change").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F122" Then
                ' F122, one character for Darsad_Risk under PEOPLEREPORT.
                Return If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("Darsad_Risk").Checked, "1", "0")
            ElseIf F = "F123" Then
                ' F123 has six characters: Define_KalaCost, Add, Edit, DelCity, DelCost, EditCost.
                ' Edit comes before the delete actions here.
                Dim str As String = ""
                ' Position 0 is Define_KalaCost under RELATION. Most later RELATION groups also
                ' put Edit before Del.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Nodes("Define_KalaCost_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Nodes("Define_KalaCost_Edit").Checked, "1", "0")
                ' Position 3, DelCity.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Nodes("Define_KalaCost_DelCity").Checked, "1", "0")
                ' Position 4, DelCost.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Nodes("Define_KalaCost_DelCost").Checked, "1", "0")
                ' Position 5, EditCost.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaCost").Nodes("Define_KalaCost_EditCost").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F124" Then
                ' F124 has four characters: node, Add, Edit, Del. Edit precedes Del, unlike the
                ' DEFINE groups, which store Del before Edit.
                Dim str As String = ""
                ' Position 0 is Define_KalaDiscount.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaDiscount").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaDiscount").Nodes("Define_KalaDiscount_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaDiscount").Nodes("Define_KalaDiscount_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaDiscount").Nodes("Define_KalaDiscount_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F125" Then
                ' F125, one character for Setting under CYVOVO.
                Return If(TV.Nodes(i).Nodes("CYVOVO").Nodes("Setting").Checked, "1", "0")
            ElseIf F = "F126" Then
                ' F126 has five characters: Define_KalaSCost, Add, Edit, Del, Print.
                Dim str As String = ""
                ' Position 0 is Define_KalaSCost.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaSCost").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaSCost").Nodes("Define_KalaSCost_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaSCost").Nodes("Define_KalaSCost_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaSCost").Nodes("Define_KalaSCost_Del").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaSCost").Nodes("Define_KalaSCost_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F127" Then
                ' F127, one character for DelayExit.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("DelayExit").Checked, "1", "0")
            ElseIf F = "F128" Then
                ' F128 has four characters: Define_VisitGol, onegroup, twogroup, kala.
                Dim str As String = ""
                ' Position 0 is Define_VisitGol.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_VisitGol").Checked, "1", "0")
                ' Position 1, onegroup.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_VisitGol").Nodes("Define_VisitGol_onegroup").Checked, "1", "0")
                ' Position 2, twogroup.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_VisitGol").Nodes("Define_VisitGol_twogroup").Checked, "1", "0")
                ' Position 3, kala. Example: only the two group flags checked gives "0110".
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_VisitGol").Nodes("Define_VisitGol_kala").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F129" Then
                ' F129, one character for VisitGol under SELLMANAGEREPORT. Define_VisitGol under
                ' RELATION is a separate node.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("VisitGol").Checked, "1", "0")
            ElseIf F = "F130" Then
                ' F130 has two characters: PathPeople, then BtnSMS.
                Dim str As String = ""
                ' Position 0 is PathPeople.
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("PathPeople").Checked, "1", "0")
                ' Position 1 is PathPeople's own BtnSMS.
                str += If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("PathPeople").Nodes("BtnSMS").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F131" Then
                ' F131 is the SELLMANAGEREPORT parent only, although lower codes already read
                ' beneath it.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Checked, "1", "0")
            ElseIf F = "F132" Then
                ' F132, one character for ManageB.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("ManageB").Checked, "1", "0")
            ElseIf F = "F133" Then
                ' F133 is the ChartReport parent only. F134 to F140, F147 and F148 read its
                ' descendants one character each.
                Return If(TV.Nodes(i).Nodes("ChartReport").Checked, "1", "0")
            ElseIf F = "F134" Then
                ' F134, one character for ChCharge.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChCharge").Checked, "1", "0")
            ElseIf F = "F135" Then
                ' F135, one character for ChDaramad.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChDaramad").Checked, "1", "0")
            ElseIf F = "F136" Then
                ' F136, one character for ChAmval.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChAmval").Checked, "1", "0")
            ElseIf F = "F137" Then
                ' F137, one character for ChSarmayeh.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChSarmayeh").Checked, "1", "0")
            ElseIf F = "F138" Then
                ' F138 reads ChFroshOstan through ChFrosh. ChFrosh's own flag is not returned by
                ' any of F138 to F140.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChFrosh").Nodes("ChFroshOstan").Checked, "1", "0")
            ElseIf F = "F139" Then
                ' F139, ChFroshCity under ChFrosh.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChFrosh").Nodes("ChFroshCity").Checked, "1", "0")
            ElseIf F = "F140" Then
                ' F140, ChFroshPart under ChFrosh.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChFrosh").Nodes("ChFroshPart").Checked, "1", "0")
            ElseIf F = "F141" Then
                ' F141, one character for StateFroshUser.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("StateFroshUser").Checked, "1", "0")
            ElseIf F = "F142" Then
                ' F142, one character for StateFroshVisitor.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("StateFroshVisitor").Checked, "1", "0")
            ElseIf F = "F143" Then
                ' F143 has eight characters: ManageFactorM, Del, Show, ChangeFrosh, ChangePish,
                ' ChangeNo, ChangeCur, AutoAccept.
                Dim str As String = ""
                ' Position 0 is ManageFactorM.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Checked, "1", "0")
                ' Position 1, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_Del").Checked, "1", "0")
                ' Position 2, Show.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_Show").Checked, "1", "0")
                ' Position 3, ChangeFrosh.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_ChangeFrosh").Checked, "1", "0")
                ' Position 4, ChangePish.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_ChangePish").Checked, "1", "0")
                ' Position 5, ChangeNo.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_ChangeNo").Checked, "1", "0")
                ' Position 6, ChangeCur.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_ChangeCur").Checked, "1", "0")
                ' Position 7, AutoAccept.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_AutoAccept").Checked, "1", "0")
                ' Eight characters on success. F228 holds four more ManageFactorM actions.
                Return str
            ElseIf F = "F144" Then
                ' F144 has three characters: Define_TmpPeople, Ok, Del.
                Dim str As String = ""
                ' Position 0 is Define_TmpPeople under Define_People.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_TmpPeople").Checked, "1", "0")
                ' Position 1, Ok.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_TmpPeople").Nodes("Define_TmpPeople_Ok").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("Define_People").Nodes("Define_TmpPeople").Nodes("Define_TmpPeople_Del").Checked, "1", "0")
                ' Three characters on success.
                Return str
            ElseIf F = "F145" Then
                ' F145, one character for Report_Discount.
                Return If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("Report_Discount").Checked, "1", "0")
            ElseIf F = "F146" Then
                ' F146, one character for Delay. DelayFactor, DelaySell and DelayExit are separate
                ' siblings.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("Delay").Checked, "1", "0")
            ElseIf F = "F147" Then
                ' F147 reads ChGetChk through ChChk.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChChk").Nodes("ChGetChk").Checked, "1", "0")
            ElseIf F = "F148" Then
                ' F148 reads ChPayChk through ChChk.
                Return If(TV.Nodes(i).Nodes("ChartReport").Nodes("ChChk").Nodes("ChPayChk").Checked, "1", "0")
            ElseIf F = "F149" Then
                ' F149 uses the same four-character layout as F128 for Define_UserGol.
                Dim str As String = ""
                ' Position 0 is Define_UserGol.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_UserGol").Checked, "1", "0")
                ' Position 1, onegroup.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_UserGol").Nodes("Define_UserGol_onegroup").Checked, "1", "0")
                ' Position 2, twogroup.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_UserGol").Nodes("Define_UserGol_twogroup").Checked, "1", "0")
                ' Position 3, kala.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_UserGol").Nodes("Define_UserGol_kala").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F150" Then
                ' F150 has four characters: Define_KalaRate, Add, Edit, Del.
                Dim str As String = ""
                ' Position 0 is Define_KalaRate.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaRate").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaRate").Nodes("Define_KalaRate_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaRate").Nodes("Define_KalaRate_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_KalaRate").Nodes("Define_KalaRate_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F151" Then
                ' F151 has four characters: DayWork_EditMoein, Add, Del, Edit.
                Dim str As String = ""
                ' Position 0 is DayWork_EditMoein under PAYGET. Unlike the RELATION groups, it
                ' stores Del before Edit.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_EditMoein").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_EditMoein").Nodes("DayWork_EditMoein_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_EditMoein").Nodes("DayWork_EditMoein_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("DayWork_EditMoein").Nodes("DayWork_EditMoein_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F152" Then
                ' F152, one character for RateFactor.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("RateFactor").Checked, "1", "0")
            ElseIf F = "F153" Then
                ' F153 has four characters: MessageCenter, Edit, Dell, Add. Add is the last
                ' character in this group.
                Dim str As String = ""
                ' Position 0 is MessageCenter.
                str = If(TV.Nodes(i).Nodes("CYVOVO").Nodes("MessageCenter").Checked, "1", "0")
                ' Position 1, Edit.
                str += If(TV.Nodes(i).Nodes("CYVOVO").Nodes("MessageCenter").Nodes("MessageCenter_Edit").Checked, "1", "0")
                ' Position 2, Dell.
                str += If(TV.Nodes(i).Nodes("CYVOVO").Nodes("MessageCenter").Nodes("MessageCenter_Dell").Checked, "1", "0")
                ' Position 3, Add. Example: only Add checked gives "0001", not the "0100" it would
                ' be in a group that stores Add first.
                str += If(TV.Nodes(i).Nodes("CYVOVO").Nodes("MessageCenter").Nodes("MessageCenter_Add").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F154" Then
                ' F154 is one character under DEFINE.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("NOSELLREASON").Checked, "1", "0")
            ElseIf F = "F155" Then
                ' Codes F155 to F157 are read only when Value_Version is not "5" and ExpState is
                ' 1. VB's And evaluates both operands. When the guard is false, nothing inside the
                ' branch returns, so execution drops past End If to the Bank update at the end and
                ' the method returns "".
                If Value_Version <> "5" And ExpState = 1 Then
                    ' F155 has five characters: Kardex_exp, Kardexkala_exp, its Print,
                    ' KardexAnbar_exp, its Print. Two subgroups share one string, each followed by
                    ' its own print action.
                    Dim str As String = ""
                    ' Position 0 is Kardex_exp.
                    str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex_exp").Checked, "1", "0")
                    ' Position 1 is Kardexkala_exp.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex_exp").Nodes("Kardexkala_exp").Checked, "1", "0")
                    ' Position 2 is Kardexkala_exp's Print, looked up one level below position 1.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex_exp").Nodes("Kardexkala_exp").Nodes("Kardexkala_Print_exp").Checked, "1", "0")
                    ' Position 3 is KardexAnbar_exp, back at the Kardex_exp level.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex_exp").Nodes("KardexAnbar_exp").Checked, "1", "0")
                    ' Position 4 is KardexAnbar_exp's Print. Example: both subgroups checked
                    ' without their prints gives "11010" when the parent is checked.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Kardex_exp").Nodes("KardexAnbar_exp").Nodes("KardexAnbar_Print_exp").Checked, "1", "0")
                    ' Five characters when the guard holds and every node exists.
                    Return str
                End If
            ElseIf F = "F156" Then
                ' Same guard as F155. Value_Version and ExpState are read on every call, so the
                ' same code can give five characters on one call and "" on a later one if those
                ' values change.
                If Value_Version <> "5" And ExpState = 1 Then
                    ' F156 has five characters: Mojody_exp, MojodyKala_exp, its Print,
                    ' MojodyAnbar_exp, its Print.
                    Dim str As String = ""
                    ' Position 0 is Mojody_exp, a separate node from the Mojody read by F62 and
                    ' F63.
                    str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody_exp").Checked, "1", "0")
                    ' Position 1, MojodyKala_exp.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody_exp").Nodes("MojodyKala_exp").Checked, "1", "0")
                    ' Position 2, its Print.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody_exp").Nodes("MojodyKala_exp").Nodes("MojodyKala_Print_exp").Checked, "1", "0")
                    ' Position 3, MojodyAnbar_exp.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody_exp").Nodes("MojodyAnbar_exp").Checked, "1", "0")
                    ' Position 4, its Print.
                    str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Mojody_exp").Nodes("MojodyAnbar_exp").Nodes("MojodyAnbar_Print_exp").Checked, "1", "0")
                    ' Five characters on success.
                    Return str
                End If
            ElseIf F = "F157" Then
                ' When this guard is false, F157 returns "" without reading ExpairKala, and the
                ' Bank update runs.
                If Value_Version <> "5" And ExpState = 1 Then
                    ' F157 is a single flag behind the same guard as F155 and F156.
                    Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ExpairKala").Checked, "1", "0")
                End If
            ElseIf F = "F158" Then
                ' F158 and F159 are one character each.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("NOSELLREPORT").Checked, "1", "0")
            ElseIf F = "F159" Then
                ' F159, one character for NOSELLVISITOR under SELLMANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("NOSELLVISITOR").Checked, "1", "0")
            ElseIf F = "F160" Then
                ' F160 to F167 are one character each under RELATION.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("USERPEOPLE").Checked, "1", "0")
            ElseIf F = "F161" Then
                ' F161, VISITORPEOPLE.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("VISITORPEOPLE").Checked, "1", "0")
            ElseIf F = "F162" Then
                ' F162, USERBOX.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("USERBOX").Checked, "1", "0")
            ElseIf F = "F163" Then
                ' F163, USERANBAR.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("USERANBAR").Checked, "1", "0")
            ElseIf F = "F164" Then
                ' F164, VISITORANBAR.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("VISITORANBAR").Checked, "1", "0")
            ElseIf F = "F165" Then
                ' F165, VISITORPATH.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("VISITORPATH").Checked, "1", "0")
            ElseIf F = "F166" Then
                ' F166, PATHDAY.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("PATHDAY").Checked, "1", "0")
            ElseIf F = "F167" Then
                ' F167, GROUPCOST.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("GROUPCOST").Checked, "1", "0")
            ElseIf F = "F168" Then
                ' F168 and F169 are one character each under DEFINE.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("PEOPLELISTPRINT").Checked, "1", "0")
            ElseIf F = "F169" Then
                ' F169, one character for LISTKALAADDMON under DEFINE.
                Return If(TV.Nodes(i).Nodes("DEFINE").Nodes("LISTKALAADDMON").Checked, "1", "0")
            ElseIf F = "F170" Then
                ' F170, one character for FROSHNAKHALES under ANBARREPORT.
                Return If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("FROSHNAKHALES").Checked, "1", "0")
            ElseIf F = "F171" Then
                ' F171, one character for VISITTREND under MANAGEREPORT.
                Return If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("VISITTREND").Checked, "1", "0")
            ElseIf F = "F172" Then
                ' F172 is the DoubleTab parent only. F173 to F187 and F256 read beneath it.
                Return If(TV.Nodes(i).Nodes("DoubleTab").Checked, "1", "0")
            ElseIf F = "F173" Then
                ' F173 has four characters: SarFasl, Add, Edit, Dell.
                Dim str As String = ""
                ' Position 0 is SarFasl.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SarFasl").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SarFasl").Nodes("SarFasl_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SarFasl").Nodes("SarFasl_Edit").Checked, "1", "0")
                ' Position 3, Dell.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SarFasl").Nodes("SarFasl_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F174" Then
                Dim str As String = ""
                ' F174 has two characters: SodorPrimaryAndEnd, then sodor.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SodorPrimaryAndEnd").Checked, "1", "0")
                ' Position 1, sodor.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SodorPrimaryAndEnd").Nodes("SodorPrimaryAndEnd_sodor").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F175" Then
                ' Seven flags follow. This is among the longest strings outside F39 and F40.
                Dim str As String = ""
                ' F175 has seven characters: Add_sanad, Add, Edit, List, Convert, Dell, Print.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_Edit").Checked, "1", "0")
                ' Position 3, List.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_List").Checked, "1", "0")
                ' Position 4, Convert.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_Convert").Checked, "1", "0")
                ' Position 5, Dell.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_Dell").Checked, "1", "0")
                ' Position 6, Print. Example: only Add and Print checked, parent unchecked, gives
                ' "0100001".
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Add_sanad").Nodes("Add_sanad_Print").Checked, "1", "0")
                ' Seven characters on success.
                Return str
            ElseIf F = "F176" Then
                ' F176 holds three flags in the order given below.
                Dim str As String = ""
                ' F176 has three characters: ConvertSanad, Add, show.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ConvertSanad").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ConvertSanad").Nodes("ConvertSanad_Add").Checked, "1", "0")
                ' Position 2, show.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ConvertSanad").Nodes("ConvertSanad_show").Checked, "1", "0")
                ' Three characters on success.
                Return str
            ElseIf F = "F177" Then
                Dim str As String = ""
                ' F177, F178, F182 and F183 have two characters each: node, then print or edit.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ReviewAccount").Checked, "1", "0")
                ' Position 1, print, a child of ReviewAccount.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ReviewAccount").Nodes("ReviewAccount_print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F178" Then
                ' F178 is ComprehensiveMoein, then its print.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ComprehensiveMoein").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ComprehensiveMoein").Nodes("ComprehensiveMoein_print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F179" Then
                Dim str As String = ""
                ' F179 to F181 and F184 to F186 are single flags, even though they are built
                ' through str.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("NewDaftarKol").Checked, "1", "0")
                ' One character.
                Return str
            ElseIf F = "F180" Then
                ' F180 is a single flag for PilotTaraz.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("PilotTaraz").Checked, "1", "0")
                Return str
            ElseIf F = "F181" Then
                ' F181 is a single flag for Traz_dobl.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("Traz_dobl").Checked, "1", "0")
                Return str
            ElseIf F = "F182" Then
                ' F182 is NewSodKhales, then its print.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("NewSodKhales").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("NewSodKhales").Nodes("NewSodKhales_print").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F183" Then
                ' F183 is ChangeReference, then its edit.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ChangeReference").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ChangeReference").Nodes("ChangeReference_edit").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F184" Then
                ' F184 is a single flag for mDaftarRozname.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("mDaftarRozname").Checked, "1", "0")
                Return str
            ElseIf F = "F185" Then
                ' F185 is a single flag for ConvertTemSanadToPermanent.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("ConvertTemSanadToPermanent").Checked, "1", "0")
                Return str
            ElseIf F = "F186" Then
                ' F186 is a single flag for SanadOrdering.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("SanadOrdering").Checked, "1", "0")
                Return str
            ElseIf F = "F187" Then
                Dim str As String = ""
                ' F187 has four characters: FloatingGroup, add, edit, dell.
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("FloatingGroup").Checked, "1", "0")
                ' Position 1, add.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("FloatingGroup").Nodes("FloatingGroup_add").Checked, "1", "0")
                ' Position 2, edit.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("FloatingGroup").Nodes("FloatingGroup_edit").Checked, "1", "0")
                ' Position 3, dell.
                str += If(TV.Nodes(i).Nodes("DoubleTab").Nodes("FloatingGroup").Nodes("FloatingGroup_dell").Checked, "1", "0")
                ' Four characters on success.
                Return str

            ElseIf F = "F188" Then
                Dim str As String = ""
                ' F188 has four characters: SabadKala, Add, Edit, Del.
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("SabadKala").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("SabadKala").Nodes("SabadKala_Add").Checked, "1", "0")
                ' Position 2, Edit. It comes before Del, so this DEFINE group differs from the
                ' older DEFINE groups, which store Del first.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("SabadKala").Nodes("SabadKala_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("DEFINE").Nodes("SabadKala").Nodes("SabadKala_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str

            ElseIf F = "F189" Then
                ' F189 is one character for LISTDefine_PeopleADDMON, a direct child of DEFINE, not
                ' of Define_People.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("LISTDefine_PeopleADDMON").Checked, "1", "0")
                Return str
            ElseIf F = "F190" Then
                Dim str As String = ""
                ' F190 has four characters: Mobile_Get, Accept, AutoAccept, Deny. F191 uses the
                ' same layout for Mobile_Pay.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Get").Checked, "1", "0")
                ' Position 1, Accept.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Get").Nodes("Mobile_Get_Accept").Checked, "1", "0")
                ' Position 2, AutoAccept.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Get").Nodes("Mobile_Get_AutoAccept").Checked, "1", "0")
                ' Position 3, Deny. Example: only Deny checked, with Mobile_Get checked, gives
                ' "1001".
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Get").Nodes("Mobile_Get_Deny").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F191" Then
                ' F191 reads Mobile_Pay with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Pay").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Pay").Nodes("Mobile_Pay_Accept").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Pay").Nodes("Mobile_Pay_AutoAccept").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("Mobile_Pay").Nodes("Mobile_Pay_Deny").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F192" Then
                Dim str As String = ""
                ' F192 has three characters: GET_DOut, New, Edit. F193 uses the same layout for
                ' GET_Integration.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_DOut").Checked, "1", "0")
                ' Position 1, New.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_DOut").Nodes("GET_DOut_New").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_DOut").Nodes("GET_DOut_Edit").Checked, "1", "0")
                ' Three characters on success.
                Return str
            ElseIf F = "F193" Then
                ' F193 reads GET_Integration with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_Integration").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_Integration").Nodes("GET_Integration_New").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PAYGET").Nodes("GET_Integration").Nodes("GET_Integration_Edit").Checked, "1", "0")
                ' Three characters on success.
                Return str
            ElseIf F = "F194" Then
                Dim str As String = ""
                ' F194 and F195 are one character each under ACOUNTING.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PrintChk").Checked, "1", "0")
                ' One character for PrintChk.
                Return str
            ElseIf F = "F195" Then
                ' F195 is one character for AskKala.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AskKala").Checked, "1", "0")
                Return str
            ElseIf F = "F196" Then
                Dim str As String = ""
                ' F196 has five characters: TranslateTwo, Add, Del, Edit, Print.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateTwo").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateTwo").Nodes("TranslateTwo_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateTwo").Nodes("TranslateTwo_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateTwo").Nodes("TranslateTwo_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("Translate").Nodes("TranslateTwo").Nodes("TranslateTwo_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F197" Then
                ' F197 is one character for GardeshKala.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("GardeshKala").Checked, "1", "0")
                Return str
            ElseIf F = "F198" Then
                Dim str As String = ""
                ' F198 has five characters: WarehouseHandling, Add, Del, Edit, Print.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("WarehouseHandling").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("WarehouseHandling").Nodes("WarehouseHandling_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("WarehouseHandling").Nodes("WarehouseHandling_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("WarehouseHandling").Nodes("WarehouseHandling_Edit").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("WarehouseHandling").Nodes("WarehouseHandling_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F199" Then
                Dim str As String = ""
                ' F199 has six characters: TranslateProduction, Add, Del, Edit, PrintOut, PrintIn.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Nodes("TranslateProduction_Add").Checked, "1", "0")
                ' Position 2, Del.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Nodes("TranslateProduction_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Nodes("TranslateProduction_Edit").Checked, "1", "0")
                ' Position 4, PrintOut.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Nodes("TranslateProduction_PrintOut").Checked, "1", "0")
                ' Position 5, PrintIn.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("TranslateProduction").Nodes("TranslateProduction_PrintIn").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F200" Then
                Dim str As String = ""
                ' F200 and F201 read the children of ResidTamin. ResidTamin's own check is not
                ' read.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ResidTamin").Nodes("Export_ResidTamin").Checked, "1", "0")
                ' One character for Export_ResidTamin.
                Return str
            ElseIf F = "F201" Then
                ' F201 is one character for ManageResidTamin under ResidTamin.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ResidTamin").Nodes("ManageResidTamin").Checked, "1", "0")
                Return str
            ElseIf F = "F202" Then
                Dim str As String = ""
                ' F202 to F212 are one character each, spread across several report parents.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ReportSumSell").Checked, "1", "0")
                ' One character for ReportSumSell.
                Return str
            ElseIf F = "F203" Then
                ' F203, CompareSell under ANBARREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("CompareSell").Checked, "1", "0")
                Return str
            ElseIf F = "F204" Then
                ' F204, DarsadSarmaye under PEOPLEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("PEOPLEREPORT").Nodes("DarsadSarmaye").Checked, "1", "0")
                Return str
            ElseIf F = "F205" Then
                ' F205, ReportDebt under MALIREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("ReportDebt").Checked, "1", "0")
                Return str
            ElseIf F = "F206" Then
                ' F206, KalaDiscount1 under MALIREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MALIREPORT").Nodes("KalaDiscount1").Checked, "1", "0")
                Return str
            ElseIf F = "F207" Then
                ' F207, HotSaleTurnover under MANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("HotSaleTurnover").Checked, "1", "0")
                Return str
            ElseIf F = "F208" Then
                ' F208, ReportReciver under SELLMANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("ReportReciver").Checked, "1", "0")
                Return str
            ElseIf F = "F209" Then
                ' F209, GoalSabad under SELLMANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("GoalSabad").Checked, "1", "0")
                Return str
            ElseIf F = "F210" Then
                ' F210, PosheshM under SELLMANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("PosheshM").Checked, "1", "0")
                Return str
            ElseIf F = "F211" Then
                ' F211, ReportHybrid under SELLMANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("ReportHybrid").Checked, "1", "0")
                Return str
            ElseIf F = "F212" Then
                ' F212, NoSellCycle under SELLMANAGEREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("NoSellCycle").Checked, "1", "0")
                Return str
            ElseIf F = "F213" Then
                Dim str As String = ""
                ' F213 has five characters: DefineUserNotRP, Add, Edit, DelUser, DelPeople.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineUserNotRP").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineUserNotRP").Nodes("DefineUserNotRP_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineUserNotRP").Nodes("DefineUserNotRP_Edit").Checked, "1", "0")
                ' Position 3, DelUser.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineUserNotRP").Nodes("DefineUserNotRP_DelUser").Checked, "1", "0")
                ' Position 4, DelPeople.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineUserNotRP").Nodes("DefineUserNotRP_DelPeople").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F214" Then
                ' F214 is one character for PeoplePerority, spelled as written here.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("PeoplePerority").Checked, "1", "0")
                Return str
            ElseIf F = "F215" Then
                Dim str As String = ""
                ' F215 has four characters: PathVGroupP, Add, Edit, Del. F217 and F218 use the
                ' same layout.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("PathVGroupP").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("PathVGroupP").Nodes("PathVGroupP_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("PathVGroupP").Nodes("PathVGroupP_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("PathVGroupP").Nodes("PathVGroupP_Del").Checked, "1", "0")
                ' Four characters on success. There is no branch for F216 here; it sits later in
                ' the chain.
                Return str
            ElseIf F = "F217" Then
                ' F217 reads DefineCostKalaDarsad with F215's layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineCostKalaDarsad").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineCostKalaDarsad").Nodes("DefineCostKalaDarsad_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineCostKalaDarsad").Nodes("DefineCostKalaDarsad_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineCostKalaDarsad").Nodes("DefineCostKalaDarsad_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F218" Then
                ' F218 reads SabadRPeople with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRPeople").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRPeople").Nodes("SabadRPeople_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRPeople").Nodes("SabadRPeople_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRPeople").Nodes("SabadRPeople_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F219" Then
                ' F219 is the DefineGoalSabadKala parent only. Its subgroups are stored under F220
                ' and F216.
                Return If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Checked, "1", "0")
            ElseIf F = "F220" Then
                Dim str As String = ""
                ' F220 has two characters: DefineGoalSabadKala_One, then Edit.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_One").Checked, "1", "0")
                ' Position 1 is the Edit action of DefineGoalSabadKala_One. There is no Add or Del
                ' slot.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_One").Nodes("DefineGoalSabadKala_One_Edit").Checked, "1", "0")
                ' Two characters on success.
                Return str
            ElseIf F = "F216" Then
                ' F216 sits after F220. Each code string appears in only one branch, so a branch's
                ' place in the chain does not change the result.
                Dim str As String = ""
                ' F216 has four characters: DefineGoalSabadKala_Two, Add, Del, Edit.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_Two").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_Two").Nodes("DefineGoalSabadKala_Two_Add").Checked, "1", "0")
                ' Position 2, Del. This group stores Del before Edit, unlike most RELATION groups.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_Two").Nodes("DefineGoalSabadKala_Two_Del").Checked, "1", "0")
                ' Position 3, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineGoalSabadKala").Nodes("DefineGoalSabadKala_Two").Nodes("DefineGoalSabadKala_Two_Edit").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F221" Then
                Dim str As String = ""
                ' F221 has five characters: SabadRDiscount, Add, Edit, Del, Rep. F222 uses the
                ' same layout.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount").Nodes("SabadRDiscount_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount").Nodes("SabadRDiscount_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount").Nodes("SabadRDiscount_Del").Checked, "1", "0")
                ' Position 4, Rep.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount").Nodes("SabadRDiscount_Rep").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F222" Then
                ' F222 reads SabadRDiscount1. It is a different node from SabadRDiscount, because
                ' the trailing 1 is part of the name.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount1").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount1").Nodes("SabadRDiscount1_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount1").Nodes("SabadRDiscount1_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount1").Nodes("SabadRDiscount1_Del").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRDiscount1").Nodes("SabadRDiscount1_Rep").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F223" Then
                Dim str As String = ""
                ' F223 has six characters: KalaRDiscount, Add, Edit, Del, Serch, Rep.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Nodes("KalaRDiscount_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Nodes("KalaRDiscount_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Nodes("KalaRDiscount_Del").Checked, "1", "0")
                ' Position 4, Serch, spelled as written here.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Nodes("KalaRDiscount_Serch").Checked, "1", "0")
                ' Position 5, Rep.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("KalaRDiscount").Nodes("KalaRDiscount_Rep").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F224" Then
                Dim str As String = ""
                ' F224 has six characters: SabadRowRAward, Add, Edit, DelSabad, DelReward, Rep.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Nodes("SabadRowRAward_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Nodes("SabadRowRAward_Edit").Checked, "1", "0")
                ' Position 3, DelSabad.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Nodes("SabadRowRAward_DelSabad").Checked, "1", "0")
                ' Position 4, DelReward.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Nodes("SabadRowRAward_DelReward").Checked, "1", "0")
                ' Position 5, Rep.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRowRAward").Nodes("SabadRowRAward_Rep").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F225" Then
                Dim str As String = ""
                ' F225 has seven characters: FactorRowRDiscount, Add, Edit, DelSabad, DelGroup,
                ' DelRow, Rep.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_Edit").Checked, "1", "0")
                ' Position 3, DelSabad.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_DelSabad").Checked, "1", "0")
                ' Position 4, DelGroup.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_DelGroup").Checked, "1", "0")
                ' Position 5, DelRow.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_DelRow").Checked, "1", "0")
                ' Position 6, Rep. Example: only the three delete actions checked gives "0001110".
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("FactorRowRDiscount").Nodes("FactorRowRDiscount_Rep").Checked, "1", "0")
                ' Seven characters on success.
                Return str
            ElseIf F = "F226" Then
                ' F226 is one character for DefineCycleVisit.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineCycleVisit").Checked, "1", "0")
                Return str
            ElseIf F = "F227" Then
                Dim str As String = ""
                ' F227 starts from the empty string, so it has no group flag at position 0. Its
                ' three characters are extra ManageFactor actions: DellAndCopy, Weighing,
                ' PrintAnbarTwo. ManageFactor's own flag is position 0 of F40.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_DellAndCopy").Checked, "1", "0")
                ' Position 1, Weighing. DellAndCopy, just above, is position 0.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_Weighing").Checked, "1", "0")
                ' Position 2, PrintAnbarTwo.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactor").Nodes("ManageFactor_PrintAnbarTwo").Checked, "1", "0")
                ' Three characters on success, all of them actions.
                Return str
            ElseIf F = "F228" Then
                Dim str As String = ""
                ' Like F227, this has no group flag. The four characters are ManageFactorM
                ' actions: PrintList, PrintFactor, ListKasri, TemporaryAccept. The ManageFactorM
                ' flag itself is position 0 of F143.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_PrintList").Checked, "1", "0")
                ' Position 1, PrintFactor.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_PrintFactor").Checked, "1", "0")
                ' Position 2, ListKasri.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_ListKasri").Checked, "1", "0")
                ' Position 3, TemporaryAccept.
                str += If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("MANAGE").Nodes("ManageFactorM").Nodes("ManageFactorM_TemporaryAccept").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F229" Then
                ' F229 is the MOBILE parent only.
                Return If(TV.Nodes(i).Nodes("MOBILE").Checked, "1", "0")
            ElseIf F = "F230" Then
                Dim str As String = ""
                ' F230 has four characters: NoSell_Reason, Add, Edit, Change.
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("NoSell_Reason").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NoSell_Reason").Nodes("NoSell_Reason_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NoSell_Reason").Nodes("NoSell_Reason_Edit").Checked, "1", "0")
                ' Position 3, Change.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NoSell_Reason").Nodes("NoSell_Reason_Change").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F231" Then
                Dim str As String = ""
                ' F231 has four characters: NotificationCenter, Add, Edit, Dell.
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("NotificationCenter").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NotificationCenter").Nodes("NotificationCenter_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NotificationCenter").Nodes("NotificationCenter_Edit").Checked, "1", "0")
                ' Position 3, Dell.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("NotificationCenter").Nodes("NotificationCenter_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F232" Then
                ' F232 is the CustomerFestival parent only. Its subgroups are stored under F233 to
                ' F235, each with four characters: node, Add, Edit, Dell.
                Return If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Checked, "1", "0")
            ElseIf F = "F233" Then
                ' Position 0 is CustomerFestival_Define.
                Dim str As String = ""
                ' Position 1, Add.
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Define").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Define").Nodes("CustomerFestival_Define_Add").Checked, "1", "0")
                ' Position 3, Dell.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Define").Nodes("CustomerFestival_Define_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Define").Nodes("CustomerFestival_Define_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F234" Then
                ' F234 reads CustomerFestival_DefineTwo with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_DefineTwo").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_DefineTwo").Nodes("CustomerFestival_DefineTwo_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_DefineTwo").Nodes("CustomerFestival_DefineTwo_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_DefineTwo").Nodes("CustomerFestival_DefineTwo_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F235" Then
                ' F235 reads CustomerFestival_Goal with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Goal").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Goal").Nodes("CustomerFestival_Goal_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Goal").Nodes("CustomerFestival_Goal_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("CustomerFestival").Nodes("CustomerFestival_Goal").Nodes("CustomerFestival_Goal_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F236" Then
                ' F236 is one character for frmkalaComment under MOBILE.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("frmkalaComment").Checked, "1", "0")
                Return str
            ElseIf F = "F237" Then
                Dim str As String = ""
                ' F237 has four characters: ManageTranslatAnbar, Dell, Showfactor, Change.
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("ManageTranslatAnbar").Checked, "1", "0")
                ' Position 1, Dell.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("ManageTranslatAnbar").Nodes("ManageTranslatAnbar_Dell").Checked, "1", "0")
                ' Position 2, Showfactor.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("ManageTranslatAnbar").Nodes("ManageTranslatAnbar_Showfactor").Checked, "1", "0")
                ' Position 3, Change.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("ManageTranslatAnbar").Nodes("ManageTranslatAnbar_Change").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F286" Then
                Dim str As String = ""
                ' F286 sits between F237 and F238 and uses F237's layout for MobileAnbarHandling.
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("MobileAnbarHandling").Checked, "1", "0")
                ' Position 1, Dell.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("MobileAnbarHandling").Nodes("MobileAnbarHandling_Dell").Checked, "1", "0")
                ' Position 2, Showfactor.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("MobileAnbarHandling").Nodes("MobileAnbarHandling_Showfactor").Checked, "1", "0")
                ' Position 3, Change.
                str += If(TV.Nodes(i).Nodes("MOBILE").Nodes("MobileAnbarHandling").Nodes("MobileAnbarHandling_Change").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F238" Then
                ' F238 is one character for FrmCatalogMain.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("FrmCatalogMain").Checked, "1", "0")
                Return str
            ElseIf F = "F239" Then
                ' F239 is one character for FrmPollSetting.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MOBILE").Nodes("FrmPollSetting").Checked, "1", "0")
                Return str
            ElseIf F = "F240" Then
                Dim str As String = ""
                ' F240 has five characters: VisitorBank, Add, Edit, DellVisitor, DellBank. F241
                ' and F242 follow the same pattern.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorBank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorBank").Nodes("VisitorBank_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorBank").Nodes("VisitorBank_Edit").Checked, "1", "0")
                ' Position 3, DellVisitor.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorBank").Nodes("VisitorBank_DellVisitor").Checked, "1", "0")
                ' Position 4, DellBank.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorBank").Nodes("VisitorBank_DellBank").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F241" Then
                ' F241 reads DistributerBank. Position 3 is DellDistribut, spelled as written
                ' here.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DistributerBank").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DistributerBank").Nodes("DistributerBank_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DistributerBank").Nodes("DistributerBank_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DistributerBank").Nodes("DistributerBank_DellDistribut").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DistributerBank").Nodes("DistributerBank_DellBank").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F242" Then
                ' F242 reads VisitorRBox, with DellBox in position 4.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorRBox").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorRBox").Nodes("VisitorRBox_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorRBox").Nodes("VisitorRBox_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorRBox").Nodes("VisitorRBox_DellVisitor").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("VisitorRBox").Nodes("VisitorRBox_DellBox").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F243" Then
                Dim str As String = ""
                ' F243 has four characters: SabadRVisitor, Add, Edit, Dell.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRVisitor").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRVisitor").Nodes("SabadRVisitor_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRVisitor").Nodes("SabadRVisitor_Edit").Checked, "1", "0")
                ' Position 3, Dell.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("SabadRVisitor").Nodes("SabadRVisitor_Dell").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F244" Then
                Dim str As String = ""
                ' F244 has seven characters: ManageFormulSakht2, Add, Edit, Del, CopyF, RizF,
                ' PrintF.
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_Del").Checked, "1", "0")
                ' Position 4, CopyF.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_CopyF").Checked, "1", "0")
                ' Position 5, RizF.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_RizF").Checked, "1", "0")
                ' Position 6, PrintF.
                str += If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("ManageFormulSakht2").Nodes("ManageFormulSakht2_PrintF").Checked, "1", "0")
                ' Seven characters on success.
                Return str
            ElseIf F = "F245" Then
                ' F245 is one character for ReportNewPeopleVisit.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ReportNewPeopleVisit").Checked, "1", "0")
                Return str
            ElseIf F = "F246" Then
                ' F246 is one character for ReportVisitPeople.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ReportVisitPeople").Checked, "1", "0")
                Return str
            ElseIf F = "F247" Then
                Dim str As String = ""
                ' F247 has six characters: CashCollector, Add, Edit, DelList, DelFactor, Print.
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Nodes("CashCollector_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Nodes("CashCollector_Edit").Checked, "1", "0")
                ' Position 3, DelList.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Nodes("CashCollector_DelList").Checked, "1", "0")
                ' Position 4, DelFactor.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Nodes("CashCollector_DelFactor").Checked, "1", "0")
                ' Position 5, Print.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("CashCollector").Nodes("CashCollector_Print").Checked, "1", "0")
                ' Six characters on success.
                Return str
            ElseIf F = "F248" Then
                Dim str As String = ""
                ' F248 has five characters: ProfilePeople, Add, Edit, Delete, Print.
                str = If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ProfilePeople").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ProfilePeople").Nodes("ProfilePeople_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ProfilePeople").Nodes("ProfilePeople_Edit").Checked, "1", "0")
                ' Position 3, Delete.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ProfilePeople").Nodes("ProfilePeople_Delete").Checked, "1", "0")
                ' Position 4, Print.
                str += If(TV.Nodes(i).Nodes("MANAGEREPORT").Nodes("ProfilePeople").Nodes("ProfilePeople_Print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F249" Then
                Dim str As String = ""
                ' F249 has four characters: DefineSabadKala, Add, Edit, Del.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadKala").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadKala").Nodes("DefineSabadKala_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadKala").Nodes("DefineSabadKala_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadKala").Nodes("DefineSabadKala_Del").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F250" Then
                Dim str As String = ""
                ' F250 has five characters: DefineSabadDiscount, Add, Edit, Del, print. F251 uses
                ' the same layout.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadDiscount").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadDiscount").Nodes("DefineSabadDiscount_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadDiscount").Nodes("DefineSabadDiscount_Edit").Checked, "1", "0")
                ' Position 3, Del.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadDiscount").Nodes("DefineSabadDiscount_Del").Checked, "1", "0")
                ' Position 4, print.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("DefineSabadDiscount").Nodes("DefineSabadDiscount_print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F251" Then
                ' F251 reads Define_SellPowerCraft with F250's layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_SellPowerCraft").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_SellPowerCraft").Nodes("Define_SellPowerCraft_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_SellPowerCraft").Nodes("Define_SellPowerCraft_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_SellPowerCraft").Nodes("Define_SellPowerCraft_Del").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("Define_SellPowerCraft").Nodes("Define_SellPowerCraft_print").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F252" Then
                ' F252 is one character for GoalPorsant.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("GoalPorsant").Checked, "1", "0")
                Return str
            ElseIf F = "F255" Then
                ' No branch exists for F253 or F254. Those codes reach the Bank update and return
                ' the empty string. F255 is one character for TransferData under CYVOVO.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("CYVOVO").Nodes("TransferData").Checked, "1", "0")
                Return str
            ElseIf F = "F256" Then
                ' F256 is one character for TransferSanadToTaxPeriod under DoubleTab.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DoubleTab").Nodes("TransferSanadToTaxPeriod").Checked, "1", "0")
                Return str
            ElseIf F = "F257" Then
                Dim str As String = ""
                ' F257 is the StoreBuilder parent only. F258 to F262 read beneath it.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Checked, "1", "0")
                Return str
            ElseIf F = "F258" Then
                Dim str As String = ""
                ' F258 is one character for StoreConfig.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreConfig").Checked, "1", "0")
                Return str
            ElseIf F = "F259" Then
                Dim str As String = ""
                ' F259 has four characters: StoreAttribute, Add, Edit, Delete.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreAttribute").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreAttribute").Nodes("StoreAttribute_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreAttribute").Nodes("StoreAttribute_Edit").Checked, "1", "0")
                ' Position 3, Delete.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreAttribute").Nodes("StoreAttribute_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F260" Then
                Dim str As String = ""
                ' F260 has four characters: StoreCustomer, GetCustomer, Update, GetPrice.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreCustomer").Checked, "1", "0")
                ' Position 1, GetCustomer.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreCustomer").Nodes("StoreCustomer_GetCustomer").Checked, "1", "0")
                ' Position 2, Update.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreCustomer").Nodes("StoreCustomer_Update").Checked, "1", "0")
                ' Position 3, GetPrice.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreCustomer").Nodes("StoreCustomer_GetPrice").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F261" Then
                Dim str As String = ""
                ' F261 has seven characters: StoreProducts, AddKala, AddkalaV, SyncWeb,
                ' SyncPriceAndCount, SyncCatalog, EditkalaV.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Checked, "1", "0")
                ' Position 1, AddKala.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_AddKala").Checked, "1", "0")
                ' Position 2, AddkalaV.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_AddkalaV").Checked, "1", "0")
                ' Position 3, SyncWeb.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_SyncWeb").Checked, "1", "0")
                ' Position 4, SyncPriceAndCount.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_SyncPriceAndCount").Checked, "1", "0")
                ' Position 5, SyncCatalog.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_SyncCatalog").Checked, "1", "0")
                ' Position 6, EditkalaV.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreProducts").Nodes("StoreProducts_EditkalaV").Checked, "1", "0")
                ' Seven characters on success.
                Return str
            ElseIf F = "F262" Then
                Dim str As String = ""
                ' F262 has five characters: StoreOrder, ShowOrder, Delete, ConfirmOrder,
                ' ConfirmCustomer.
                str = If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreOrder").Checked, "1", "0")
                ' Position 1, ShowOrder.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreOrder").Nodes("StoreOrder_ShowOrder").Checked, "1", "0")
                ' Position 2, Delete.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreOrder").Nodes("StoreOrder_Delete").Checked, "1", "0")
                ' Position 3, ConfirmOrder.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreOrder").Nodes("StoreOrder_ConfirmOrder").Checked, "1", "0")
                ' Position 4, ConfirmCustomer.
                str += If(TV.Nodes(i).Nodes("StoreBuilder").Nodes("StoreOrder").Nodes("StoreOrder_ConfirmCustomer").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F263" Then
                Dim str As String = ""
                ' F263 is the Dashboard parent only.
                str = If(TV.Nodes(i).Nodes("Dashboard").Checked, "1", "0")
                Return str
            ElseIf F = "F264" Then
                Dim str As String = ""
                ' F264 has four characters: DashboardUserR, Add, Edit, Delete.
                str = If(TV.Nodes(i).Nodes("Dashboard").Nodes("DashboardUserR").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("Dashboard").Nodes("DashboardUserR").Nodes("DashboardUserR_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("Dashboard").Nodes("DashboardUserR").Nodes("DashboardUserR_Edit").Checked, "1", "0")
                ' Position 3, Delete.
                str += If(TV.Nodes(i).Nodes("Dashboard").Nodes("DashboardUserR").Nodes("DashboardUserR_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F265" Then
                ' F265 is one character for FroshKhales under ANBARREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("FroshKhales").Checked, "1", "0")
                Return str
            ElseIf F = "F266" Then
                Dim str As String = ""
                ' F266 has five characters: UserAndBank, Add, Edit, DeleteUser, DeleteBank.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndBank").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndBank").Nodes("UserAndBank_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndBank").Nodes("UserAndBank_Edit").Checked, "1", "0")
                ' Position 3, DeleteUser.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndBank").Nodes("UserAndBank_DeleteUser").Checked, "1", "0")
                ' Position 4, DeleteBank.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndBank").Nodes("UserAndBank_DeleteBank").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F267" Then
                ' F267 is one character for PreSellKala.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("PreSellKala").Checked, "1", "0")
                Return str
            ElseIf F = "F268" Then
                ' F268 is one character for AskCustomer under ACOUNTING.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AskCustomer").Checked, "1", "0")
                Return str
            ElseIf F = "F269" Then
                ' F269 is one character for AskFollowUpIdHavale.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("AskFollowUpIdHavale").Checked, "1", "0")
                Return str
            ElseIf F = "F270" Then
                Dim str As String = ""
                ' F270 is the TTAC parent only. F271 to F275 read beneath it.
                str = If(TV.Nodes(i).Nodes("TTAC").Checked, "1", "0")
                Return str
            ElseIf F = "F271" Then
                ' F271 is one character for TTACConfig.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("TTAC").Nodes("TTACConfig").Checked, "1", "0")
                Return str
            ElseIf F = "F272" Then
                Dim str As String = ""
                ' F272 has four characters: DefinekalaTTAC, Add, Edit, Delete. F273 uses the same
                ' layout.
                str = If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinekalaTTAC").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinekalaTTAC").Nodes("DefinekalaTTAC_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinekalaTTAC").Nodes("DefinekalaTTAC_Edit").Checked, "1", "0")
                ' Position 3, Delete.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinekalaTTAC").Nodes("DefinekalaTTAC_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F273" Then
                ' F273 reads DefinePeopleTTAC with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinePeopleTTAC").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinePeopleTTAC").Nodes("DefinePeopleTTAC_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinePeopleTTAC").Nodes("DefinePeopleTTAC_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("DefinePeopleTTAC").Nodes("DefinePeopleTTAC_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F274" Then
                Dim str As String = ""
                ' F274 has four characters: PrimaryKala_TTAC, Send, Response, Retry. F275 uses the
                ' same layout.
                str = If(TV.Nodes(i).Nodes("TTAC").Nodes("PrimaryKala_TTAC").Checked, "1", "0")
                ' Position 1, Send.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("PrimaryKala_TTAC").Nodes("PrimaryKala_TTAC_Send").Checked, "1", "0")
                ' Position 2, Response.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("PrimaryKala_TTAC").Nodes("PrimaryKala_TTAC_Response").Checked, "1", "0")
                ' Position 3, Retry.
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("PrimaryKala_TTAC").Nodes("PrimaryKala_TTAC_Retry").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F275" Then
                ' F275 reads ExchangeTTAC with the same layout.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("TTAC").Nodes("ExchangeTTAC").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("ExchangeTTAC").Nodes("ExchangeTTAC_Send").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("ExchangeTTAC").Nodes("ExchangeTTAC_Response").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("TTAC").Nodes("ExchangeTTAC").Nodes("ExchangeTTAC_Retry").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F276" Then
                Dim str As String = ""
                ' F276 is the Salary parent only. F277 to F284 read beneath it.
                str = If(TV.Nodes(i).Nodes("Salary").Checked, "1", "0")
                Return str
            ElseIf F = "F277" Then
                ' F277 is one character for SalaryFlow.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryFlow").Checked, "1", "0")
                Return str
            ElseIf F = "F278" Then
                Dim str As String = ""
                ' F278 to F281 have four characters each: node, Add, Edit, Delete.
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("TitleSalaryParameter").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("TitleSalaryParameter").Nodes("TitleSalaryParameter_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("TitleSalaryParameter").Nodes("TitleSalaryParameter_Edit").Checked, "1", "0")
                ' Position 3, Delete.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("TitleSalaryParameter").Nodes("TitleSalaryParameter_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F279" Then
                ' F279 reads Jobgroup.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("Jobgroup").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("Jobgroup").Nodes("Jobgroup_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("Jobgroup").Nodes("Jobgroup_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("Jobgroup").Nodes("Jobgroup_Delete").Checked, "1", "0")
                Return str
            ElseIf F = "F280" Then
                ' F280 reads JobgroupANDTitleSalary.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDTitleSalary").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDTitleSalary").Nodes("JobgroupANDTitleSalary_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDTitleSalary").Nodes("JobgroupANDTitleSalary_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDTitleSalary").Nodes("JobgroupANDTitleSalary_Delete").Checked, "1", "0")
                Return str
            ElseIf F = "F281" Then
                ' F281 reads JobgroupANDEmployee.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDEmployee").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDEmployee").Nodes("JobgroupANDEmployee_Add").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDEmployee").Nodes("JobgroupANDEmployee_Edit").Checked, "1", "0")
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("JobgroupANDEmployee").Nodes("JobgroupANDEmployee_Delete").Checked, "1", "0")
                ' Four characters on success.
                Return str
            ElseIf F = "F282" Then
                ' F282 is one character for PaySalaries.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("PaySalaries").Checked, "1", "0")
                Return str
            ElseIf F = "F283" Then
                Dim str As String = ""
                ' F283 has nine characters: SalaryManagement, Add, Edit, DelPersonnel, DelList,
                ' PrintFish, ConvertPersonnel, ConvertList, PrintFishList.
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_Edit").Checked, "1", "0")
                ' Position 3, DelPersonnel.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_DelPersonnel").Checked, "1", "0")
                ' Position 4, DelList.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_DelList").Checked, "1", "0")
                ' Position 5, PrintFish.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_PrintFish").Checked, "1", "0")
                ' Position 6, ConvertPersonnel.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_ConvertPersonnel").Checked, "1", "0")
                ' Position 7, ConvertList.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_ConvertList").Checked, "1", "0")
                ' Position 8, PrintFishList.
                str += If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryManagement").Nodes("SalaryManagement_PrintFishList").Checked, "1", "0")
                ' Nine characters on success.
                Return str
            ElseIf F = "F284" Then
                ' F284 is one character for SalaryChart.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("Salary").Nodes("SalaryChart").Checked, "1", "0")
                Return str
            ElseIf F = "F285" Then
                Dim str As String = ""
                ' F285 has five characters: UserAndCity, Add, Edit, DeleteUser, DeleteCity.
                str = If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndCity").Checked, "1", "0")
                ' Position 1, Add.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndCity").Nodes("UserAndCity_Add").Checked, "1", "0")
                ' Position 2, Edit.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndCity").Nodes("UserAndCity_Edit").Checked, "1", "0")
                ' Position 3, DeleteUser.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndCity").Nodes("UserAndCity_DeleteUser").Checked, "1", "0")
                ' Position 4, DeleteCity.
                str += If(TV.Nodes(i).Nodes("RELATION").Nodes("UserAndCity").Nodes("UserAndCity_DeleteCity").Checked, "1", "0")
                ' Five characters on success.
                Return str
            ElseIf F = "F287" Then
                Dim str As String = ""
                ' F287 to F291 are one character each, under different parents.
                str = If(TV.Nodes(i).Nodes("ACOUNTING").Nodes("PreBuy").Checked, "1", "0")
                ' One character for PreBuy.
                Return str
            ElseIf F = "F288" Then
                ' F288 is one character for TransferToTaxPeriod under DEFINE.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("DEFINE").Nodes("TransferToTaxPeriod").Checked, "1", "0")
                Return str
            ElseIf F = "F289" Then
                ' F289 is one character for BuyKhales under ANBARREPORT.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("ANBARREPORT").Nodes("BuyKhales").Checked, "1", "0")
                Return str
            ElseIf F = "F290" Then
                ' F290 is one character for LinePorsant.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("LinePorsant").Checked, "1", "0")
                Return str
            ElseIf F = "F291" Then
                ' F291 is the last code in the chain, one character for PriceDifference.
                Dim str As String = ""
                str = If(TV.Nodes(i).Nodes("SELLMANAGEREPORT").Nodes("PriceDifference").Checked, "1", "0")
                ' When this returns, F291 has matched after every earlier literal failed.
                Return str
            End If

            ' This runs only when no branch has returned. That happens for a code with no branch,
            ' or for F155 to F157 when their guard is false. It sets the Bank parent under
            ' top-level node 0, not node i, to checked exactly when Define_OtherBank,
            ' Manage_Chk_Bank and Define_Bank are all checked. Example: the first two checked and
            ' Define_Bank unchecked leaves Bank unchecked. A WinForms TreeView does not derive a
            ' parent's check from its children, so this line is the only place that does it for
            ' Bank. Setting Checked raises the BeforeCheck and AfterCheck events of TV, so any
            ' handlers on those events run from inside this call. If one of these nodes is
            ' missing, the throw lands in the Catch, which returns the same empty string.
            TV.Nodes(0).Nodes("DEFINE").Nodes("Bank").Checked = If(TV.Nodes(0).Nodes("DEFINE").Nodes("Bank").Nodes("Define_OtherBank").Checked And TV.Nodes(0).Nodes("DEFINE").Nodes("Bank").Nodes("Manage_Chk_Bank").Checked And TV.Nodes(0).Nodes("DEFINE").Nodes("Bank").Nodes("Define_Bank").Checked, True, False)

            ' An empty string means no flags for this code. A caller cannot tell it apart from the
            ' failure result below.
            Return ""
        Catch ex As Exception
            ' Any exception ends here and is reported as an empty string. That includes a missing
            ' node, an index i out of range, and a failure inside an event handler raised by the
            ' Bank update.
            Return ""
        End Try
    End Function
End Class
