Imports System.Data.SqlClient
''' <summary>
''' Menu, tab and item lists are read through ManageCyvovoConectionBank. Themes, recent visits and
''' per-user settings go through ConectionBank. Each reader returns a new DataTable that the caller
''' owns.
''' </summary>
Public Module DatabaseAction
#Region "DataBase Actions"
    ''' <summary>
    ''' Shared by the whole module. Its Key and IV are set from Sec at the start of FeatureUpdate,
    ''' the only member here that uses it.
    ''' </summary>
    Private key As New System.Security.Cryptography.DESCryptoServiceProvider
    ''' <summary>
    ''' Supplies Kiv, Kkey and StringEncrypt for FeatureUpdate; nothing else in this module uses it.
    ''' </summary>
    Dim Sec As New Security
#Region "New Design 6.0"

    ''' <summary>
    ''' Returns at most 15 items, newest CreatedDate first, with their binary Item_Active and their
    ''' tab's Tab_Active and TabName. Rows are filtered by the item's own Active and Visible only;
    ''' the tab's flags are returned but not tested.
    ''' </summary>
    Public Function GetNewItem(ByVal UserId As Integer) As DataTable
        ' Fill builds the columns from the SELECT list, so callers read Id, FormName, Icon, Name,
        ' Item_Active, TabName and Tab_Active by those names, and renaming one in the query
        ' renames it for every reader of the table. Item_Active and Tab_Active are varbinary
        ' columns and arrive as byte arrays, not Booleans. The bit flags Active and Visible are
        ' used only in the WHERE clause and are not returned. So a caller cannot tell from this
        ' table whether an item was switched off; it simply is not there.
        Dim dt As New DataTable
        ' Seeded items mostly share one CreatedDate, so which of them fill the 15 places after the
        ' later-dated rows is up to the server.
        Using da As New SqlDataAdapter("SELECT top " & 15 & " ZarinItem.Id ,ZarinItem.FormName,ZarinItem.[Icon] ,ZarinItem.[Name],ZarinItem.Item_Active,[ZarinTab].TabName,[ZarinTab].[Tab_Active] FROM ZarinItem inner Join ZarinTab On ZarinTab.Id=ZarinItem.TabId Where ZarinItem.Active = 1 And ZarinItem.Visible = 1 order by CreatedDate DESC", PublicFunction.ManageCyvovoConectionBank)
            ' A query with no matches still fills the column schema, so callers get a table with
            ' columns and zero rows, never Nothing.
            da.Fill(dt)
        End Using
        ' With the seed as written, every item is active and visible. The rows from Id 315 on
        ' carry later CreatedDate values that are distinct and rise with Id, so the fifteen
        ' returned are Id 345 followed by 344 down to 331. An item switched off by FeatureUpdate
        ' drops out and the next newest moves up. Example: FeatureUpdate(44, False) turns off
        ' items 340 to 344, and the list becomes 345, then 339 down to 326. The tab's own flags
        ' are not tested, so this happens only because FeatureUpdate writes ZarinItem.Active.
        Return dt
    End Function
    ''' <summary>
    ''' Lists the user's recent items, latest first. Only items that are themselves active and
    ''' visible, in an active and visible tab, are returned.
    ''' </summary>
    Public Function GetTRecentVisit(ByVal UserId As Integer) As DataTable
        ' The columns are the same seven, in the same order, as GetNewItem returns, so both tables
        ' share one shape and differ only in which rows they hold and how the rows are sorted.
        ' ItemOrder itself is not selected, so the caller sees only the resulting row order, not
        ' the stored numbers. UserId is written into the SQL text as a plain number. A user with
        ' no visit rows gets a table that has all seven columns and zero rows.
        Dim dt As New DataTable
        ' The adapter runs on ManageCyvovoConectionBank, but ZarinRecentVisit is prefixed with
        ' the database name of ConectionBank, while ZarinItem and ZarinTab resolve in the
        ' management connection's own database. A three-part name only resolves when both
        ' databases sit on the same SQL Server instance. ItemOrder DESC puts the latest visit
        ' first. An item or tab switched off through Active or Visible drops out of this list, but
        ' its visit row stays and still counts toward the user's 14.
        Using da As New SqlDataAdapter("SELECT ZarinItem.Id ,ZarinItem.FormName ,ZarinItem.[Icon] ,ZarinItem.[Name] ,ZarinItem.Item_Active ,[ZarinTab].[TabName],[ZarinTab].[Tab_Active] FROM " & ConectionBank.Database & ".dbo.ZarinRecentVisit INNER JOIN ZarinItem ON ZarinItem.Id = ZarinRecentVisit.ItemId INNER JOIN ZarinTab ON ZarinTab.Id = ZarinItem.TabId WHERE ZarinItem.Active = 1 AND ZarinItem.Visible = 1 AND ZarinRecentVisit.UserId = " & UserId & " AND ZarinItem.Visible = 1 AND ZarinTab.Active = 1 AND ZarinTab.Visible = 1 ORDER BY ZarinRecentVisit.ItemOrder DESC", ManageCyvovoConectionBank)
            ' Each join is on a primary key, ZarinItem.Id and ZarinTab.Id, so one visit row yields
            ' at most one result row. A visit whose ItemId has no matching item, or whose item's
            ' tab is missing, simply yields nothing. When ZarinRecentVisit is written only through
            ' SaveRecentVisit, a user holds at most 14 rows, so this table has at most 14 rows. It
            ' can have fewer when some visited items or their tabs are switched off.
            da.Fill(dt)
        End Using
        ' Worked example: a user opens item 21, then item 86, then item 21 again. SaveRecentVisit
        ' gives 21 order 1 and 86 order 2. The revisit deletes the row for 21 and inserts it with
        ' order 3. ItemOrder DESC then returns item 21 first and item 86 second, and each item
        ' appears only once.
        Return dt
    End Function
    ''' <summary>
    ''' Records that UserId opened ItemId, keeping one row per item per user in ZarinRecentVisit;
    ''' the highest ItemOrder is the latest visit.
    ''' </summary>
    Public Sub SaveRecentVisit(ByVal ItemId As Integer, ByVal UserId As Integer)
        ' Opens ConectionBank only when it is not already open, while the check after the command
        ' closes it whatever state it was in. A caller that had it open finds it closed
        ' afterwards. The same open-then-close pattern is used by SaveTheme, SetNewDesign,
        ' UpdateUserColor and FeatureUpdate.
        If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
        ' One batch, three steps. First any earlier row for this user and item is removed, so a
        ' revisit moves the item to the top instead of listing it twice. The new row then takes
        ' the user's highest ItemOrder plus one; when the user has no rows, MAX is NULL and ISNULL
        ' turns it into 0, giving 1. When the user then has more than 14 rows, rows whose
        ' ItemOrder equals the user's lowest value are deleted and the user's remaining orders
        ' drop by one. Example: orders 1 to 14, a new item arrives as 15, the count is 15 > 14,
        ' order 1 goes and 2..15 become 1..14. A revisit of the item at order 5 deletes it and
        ' adds it back as 15; the count stays at 14, nothing is trimmed, and the orders become 1-4
        ' and 6-15 with a gap. Ordering only relies on the relative size of ItemOrder, so gaps do
        ' not change GetTRecentVisit's result.
        Using com As New SqlCommand("Delete ZarinRecentVisit WHERE UserId = " & UserId & " AND ItemId = " & ItemId & "; INSERT INTO ZarinRecentVisit (ItemId,UserId,ItemOrder) VALUES (" & ItemId & "," & UserId & ",isnull((SELECT max(ItemOrder) FROM ZarinRecentVisit WHERE UserId = " & UserId & "), 0) + 1) IF (SELECT Count(Id) FROM ZarinRecentVisit WHERE UserId = " & UserId & ") > 14 BEGIN DELETE ZarinRecentVisit WHERE UserId = " & UserId & " AND ItemOrder = ( SELECT min(ItemOrder) FROM ZarinRecentVisit WHERE UserId = " & UserId & " ); UPDATE ZarinRecentVisit SET ItemOrder = ItemOrder - 1 WHERE UserId = " & UserId & " END", ConectionBank)
            ' SqlCommand.ExecuteNonQuery requires an open connection, which is why the explicit
            ' Open above is needed here, while the readers rely on Fill. The affected-row count it
            ' returns is discarded. There is no Try in this Sub, so a failing batch throws
            ' straight to the caller and the Close below is skipped.
            com.ExecuteNonQuery()
        End Using
        ' The test is against Closed rather than against Open. So a connection left in any state
        ' other than Closed, Broken included, is also closed here.
        If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Both UPDATEs run in one batch: every theme is cleared, then one is set. Exactly one theme
    ''' stays active when idTheme exists. When no row has that Id, none is active and GetTheme with
    ''' its defaults returns an empty table. Create_NewDesign_Tables resets the active theme to Id
    ''' 1.
    ''' </summary>
    Public Sub SaveTheme(ByVal idTheme As Integer)
        ' As in SaveRecentVisit, the connection is opened only when needed, because
        ' ExecuteNonQuery below will not open it the way SqlDataAdapter.Fill does.
        If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
        ' idTheme is concatenated as an integer literal, so the second statement always parses.
        ' Example on the seeded table: SaveTheme(3) sets rows 1, 2 and 4 to Active 0 and row 3 to
        ' 1, and GetTheme() then returns only row 3. SaveTheme(9) clears all four rows and sets
        ' none, so no theme is active until a valid Id is saved or Create_NewDesign_Tables
        ' reseeds.
        Using com As New SqlCommand("Update ZarinTheme Set Active = 0;Update ZarinTheme Set Active = 1 Where Id =" & idTheme, ConectionBank)
            ' The returned count is ignored, so the caller gets no sign of whether idTheme matched
            ' a row. For a valid Id on the seeded table the count is 5: four rows cleared plus one
            ' set. For an unknown Id it is 4.
            com.ExecuteNonQuery()
        End Using
        If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
    End Sub
    ''' <summary>
    ''' Defaults (0, True) return the active theme rows. idColor of 0 or less drops the Id filter,
    ''' and Active False drops the Active filter, so GetTheme(0, False) returns all four seeded
    ''' themes. Rows come back in no fixed order.
    ''' </summary>
    Public Function GetTheme(Optional ByVal idColor As Integer = 0, Optional ByVal Active As Boolean = True) As DataTable
        ' Worked cases of the built WHERE clause. GetTheme() yields "where 1=1  And Active=1 ".
        ' GetTheme(2) appends " And Id=2", so row 2 comes back only while it is the active theme,
        ' and otherwise the result is empty. GetTheme(2, False) returns row 2 whatever its flag.
        ' GetTheme(-5, False) behaves exactly like GetTheme(0, False), because only a positive
        ' idColor adds the Id test.
        Dim dt As New DataTable
        ' "1=1" is always true, so each optional filter can be appended with a leading And whether
        ' or not the other one is present.
        Using da As New SqlDataAdapter("SELECT [Id] ,[ColorDark] ,[ColorLight] ,[ColorSecondary] ,[Active] FROM [ZarinTheme] where 1=1 " & If(Active, " And Active=1 ", "") & If(idColor > 0, " And Id=" & idColor, ""), ConectionBank)
            ' Fill adds one column per selected field. Id arrives as an integer, Active as a
            ' Boolean, and the three colour fields as strings. When no row is active, for example
            ' after SaveTheme with an unknown Id, the result has these five columns and zero rows,
            ' so a caller reading Rows(0) has to test Rows.Count first.
            da.Fill(dt)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Returns every active, visible menu sorted by orderIndex. Seeded menus all share orderIndex
    ''' 0, so their order here is up to the server.
    ''' </summary>
    Public Function GetMenu() As DataTable
        ' Only Id, Name, FormName and Icon are returned. Menu_Active, Description,
        ' BackgroundImage, Type, UserId and Language stay in the table and play no part in this
        ' reader. With the seed, all twelve menus, Ids 1 to 12, come back, since every seeded menu
        ' row has Active and Visible set to 1.
        Dim dt As New DataTable
        ' SqlDataAdapter.Fill opens a closed connection and closes it again afterwards, so the
        ' readers in this module need no explicit Open or Close.
        Using da As New SqlDataAdapter("select [Id],[Name],[FormName],[Icon] From ZarinMenu where ZarinMenu.Active = 1 And ZarinMenu.Visible = 1 Order By orderIndex", PublicFunction.ManageCyvovoConectionBank)
            ' The Id column of this table is the value GetTab takes as idMenu. ZarinTab.MenuId is
            ' matched against it there, so a menu and its tabs are linked only through that
            ' number.
            da.Fill(dt)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Returns the active, visible tabs of one menu, sorted by [Order]; the brackets are needed
    ''' because ORDER is a reserved word. Each row carries the parent menu's Menu_Active next to the
    ''' tab's Tab_Active. The menu's own Active and Visible flags are not tested here, and an
    ''' unknown idMenu yields zero rows.
    ''' </summary>
    Public Function GetTab(ByVal idMenu As Integer) As DataTable
        ' Examples with the seed. GetTab(9) returns tabs 13, 14, 15, 16, 17, 45 and 23, because
        ' tab 45 has Order 18 and tab 23 has Order 19. GetTab(11) returns 22, 24, 46, 26, 38, 39,
        ' 40, 41, 42 and 44, because tab 46 carries Order 25 and tab 44 carries Order 43.
        ' GetTab(1) returns zero rows, since no seeded tab has MenuId 1.
        Dim dt As New DataTable
        ' This selects Name but not TabName, so this table carries the display text while the item
        ' readers carry the code name. To match tab rows with item rows, a caller has to compare
        ' this Id with ZarinItem.TabId rather than compare names. idMenu is appended as an integer
        ' literal, so an unknown value such as 0 or -1 parses fine and just matches nothing.
        Using da As New SqlDataAdapter("Select [ZarinTab].[Id],[ZarinTab].[Name],[ZarinTab].[Tab_Active],[ZarinMenu].[Menu_Active] From ZarinTab inner join ZarinMenu On ZarinMenu.Id = ZarinTab.MenuId Where ZarinTab.Active = 1 And ZarinTab.Visible = 1 And ZarinMenu.id=" & idMenu & " Order by [Order]", PublicFunction.ManageCyvovoConectionBank)
            ' Tab_Active and Menu_Active are varbinary columns and arrive as byte arrays. Both
            ' allow NULL in the schema, so a row inserted without them would come back holding
            ' DBNull in those cells.
            da.Fill(dt)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Returns the active, visible items of one tab, sorted by OrderIndex with NULL first, plus the
    ''' binary Item_Active and Tab_Active and the tab's TabName. An unknown idTab yields zero rows.
    ''' </summary>
    Public Function GetItem(ByVal idTab As Integer) As DataTable
        ' Examples with the seed. GetItem(1) returns DefineCity at OrderIndex 0, then DefineGroupP
        ' (1), DefinePeople (2), Mobile_ListPeople (3), Frm_People_AddedValue (4) and DefinePart
        ' (5). In tab 36, FrmServiceDateReport has OrderIndex NULL, so it comes before
        ' FrmControMali at 220 and the rest of that tab.
        Dim dt As New DataTable
        ' CreatedDate is replaced by the number of days since creation under the same column name,
        ' so callers get an int, not a date. DATEDIFF(DAY) counts midnight crossings: created at
        ' 23:50 and read at 00:10 the next day gives 1, while any two times on the same day give
        ' 0. The inner join to ZarinMenu on ZarinItem.MenuId drops items whose MenuId has no menu
        ' row.
        Using da As New SqlDataAdapter("Select ZarinItem.[Id],ZarinItem.[FormName],ZarinItem.[Name],ZarinItem.[Description],ZarinItem.[Icon],ZarinItem.[Tag], DATEDIFF(DAY, CreatedDate, GETDATE()) AS CreatedDate,ZarinItem.Item_Active,ZarinTab.Tab_Active,ZarinTab.TabName From ZarinItem inner Join ZarinTab On ZarinTab.Id=ZarinItem.TabId inner Join ZarinMenu On ZarinMenu.Id=ZarinItem.MenuId where ZarinItem.Active = 1 And ZarinItem.Visible = 1 And  TabId =" & idTab & " order by ZarinItem.OrderIndex", PublicFunction.ManageCyvovoConectionBank)
            ' TabId in the filter is unqualified. Of the three joined tables, only ZarinItem has a
            ' column of that name, so it resolves to the item's TabId. Unlike GetItemlist, this
            ' query does not test the tab's own Active and Visible flags. A tab that is switched
            ' off therefore still lists its active items when its Id is passed in directly.
            da.Fill(dt)
        End Using
        ' Rows with equal OrderIndex inside one tab come back in an order the server chooses.
        ' GetItem(41) is an example: all seven of its seeded items sit at OrderIndex 0, so their
        ' order may differ from one call to the next.
        Return dt
    End Function
    ''' <summary>
    ''' Lists every active, visible item in an active, visible tab across all menus, with Tag and
    ''' TabName and in no fixed order.
    ''' </summary>
    Public Function GetItemlist() As DataTable
        ' This is the widest item reader. It includes Tag, which GetNewItem and GetTRecentVisit
        ' leave out, and it covers every menu. With the seed, every item's TabId names an existing
        ' active and visible tab, so every seeded item is returned. FormName values that occur
        ' more than once, such as FrmReportDebt in tabs 3 and 33, come back as separate rows with
        ' different Ids.
        Dim dt As New DataTable
        ' Here both the item and the tab flags are tested. Turning a tab's Active or Visible off
        ' therefore hides its items from this list, even though GetItem for that tab Id still
        ' returns them.
        Using da As New SqlDataAdapter("SELECT ZarinItem.Id ,ZarinItem.FormName ,ZarinItem.Tag ,ZarinItem.[Icon] ,ZarinItem.[Name] ,ZarinItem.Item_Active ,[ZarinTab].[Tabname],[ZarinTab].[Tab_Active] FROM ZarinItem inner Join ZarinTab On ZarinTab.Id = ZarinItem.TabId WHERE ZarinItem.Active = 1 AND ZarinItem.Visible = 1 AND ZarinTab.Active = 1 AND ZarinTab.Visible = 1", PublicFunction.ManageCyvovoConectionBank)
            da.Fill(dt)
        End Using
        Return dt
    End Function
#End Region

#Region "MyOregion"
    ''' <summary>
    ''' Writes NewDesign for IdUser and then updates the module-level NewDesign. The cached value
    ''' changes only when the UPDATE raised no exception. A user with no SettingProgram row still
    ''' counts as success: zero rows change, but NewDesign takes the new value. On an exception the
    ''' connection is closed, the error is swallowed and NewDesign keeps its old value.
    ''' </summary>
    Public Sub SetNewDesign(ByVal IdUser As Integer, ByVal _NewDesign As Boolean)
        ' The Try covers the Open as well as the UPDATE. An unreachable server is swallowed the
        ' same way as a failed statement, and the shared NewDesign keeps its old value in both
        ' cases.
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Both values travel as parameters, so the SQL text stays the same whatever IdUser and
            ' _NewDesign hold.
            Using cmd As New SqlCommand("Update SettingProgram Set NewDesign=@NewDesign Where IdUser=@IdUser", ConectionBank)
                ' AddWithValue receives SqlDbType.Bit as its value, and the chained .Value
                ' assignment then replaces it with _NewDesign. No type is set explicitly, so the
                ' parameter's type follows that final Boolean, which maps to bit.
                cmd.Parameters.AddWithValue("@NewDesign", SqlDbType.Bit).Value = _NewDesign
                ' The same holds here: the SqlDbType argument is overwritten, and the parameter's
                ' type follows the Integer IdUser, so it is sent as an int.
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUser
                cmd.ExecuteNonQuery()
            End Using
            ' The connection is closed before the shared value is updated. If Close itself threw,
            ' the Catch would run and NewDesign would keep its old value, even though the UPDATE
            ' had already been applied to the database.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            ' This writes the same NewDesign that GetNewDesign loads, so whichever of the two
            ' calls runs last decides the value the program sees.
            NewDesign = _NewDesign
        Catch ex As Exception
            ' The exception object is not used. The only recovery is closing ConectionBank, so
            ' that the next caller's open-if-needed step starts from a closed connection.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as SetNewDesign for ColorId. The module-level ColorId changes only when the
    ''' UPDATE raised no exception, even if no SettingProgram row matched IdUser.
    ''' </summary>
    Public Sub UpdateUserColor(ByVal IdUser As Integer, ByVal _ColorId As Integer)
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Nothing here checks _ColorId against ZarinTheme, so any integer is stored. On the
            ' seeded table, a value outside 1 to 4 makes GetTheme(_ColorId, False) return zero
            ' rows.
            Using cmd As New SqlCommand("Update SettingProgram Set ColorId=@ColorId Where IdUser=@IdUser", ConectionBank)
                ' As in SetNewDesign, the SqlDbType passed to AddWithValue is overwritten by the
                ' chained Value, so the parameter's type follows the Integer _ColorId and it goes
                ' as an int.
                cmd.Parameters.AddWithValue("@ColorId", SqlDbType.Int).Value = _ColorId
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUser
                cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            ' The shared ColorId changes only on this success path. This Catch leaves it
            ' untouched, whereas the Catch in GetNewDesign resets it to 1.
            ColorId = _ColorId
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads NewDesign and ColorId for IdUser into the module-level values. A NULL column reads as
    ''' False or 1 through ISNULL, matching the values the Catch falls back to, and 1 is the Id of
    ''' the theme the seed marks active. When no row matches, both values stay as they were.
    ''' </summary>
    Public Sub GetNewDesign(ByVal IdUser As Integer)


        ' The query and the casts of its cells sit in one Try, so a connection failure and a
        ' failed conversion are handled alike: NewDesign drops to False and ColorId to 1.
        Try
            Dim dt As New DataTable
            ' ISNULL keeps the type of its first argument, so a NULL NewDesign becomes a false bit
            ' and a NULL ColorId becomes 1. The cells read below are therefore never DBNull, and
            ' neither cast can fail on NULL. Example: a row holding NewDesign NULL and ColorId 3
            ' loads False and 3. A row holding 1 and NULL loads True and 1.
            Using da As New SqlDataAdapter("Select isnull(NewDesign,0) As NewDesign,isnull(ColorId,1) As ColorId From SettingProgram where IdUser=" & IdUser, PublicFunction.DataSource)
                da.Fill(dt)
            End Using
            ' Only the first row is read; if SettingProgram held several rows for one IdUser, the
            ' others are ignored.
            If dt.Rows.Count > 0 Then
                ' The bit column arrives in the DataTable as a Boolean, which CBool passes through
                ' unchanged.
                NewDesign = CBool(dt.Rows(0)("NewDesign"))
                ' The value is taken as stored. It is not checked here against the Ids in
                ' ZarinTheme either.
                ColorId = CInt(dt.Rows(0)("ColorId"))
            End If
        Catch ex As Exception
            ' Unlike the no-row case, which keeps the earlier values, a failure resets both. So a
            ' read that fails after an earlier successful one still moves the program back to the
            ' defaults.
            NewDesign = False
            ColorId = 1
        End Try
    End Sub

    ''' <summary>
    ''' Switches every item of tab IdTabe on or off. Active takes Stat, and Item_Active is rewritten
    ''' as Sec.StringEncrypt of "1" or "0" placed in front of the item's FormName. Only ZarinItem
    ''' rows change; the ZarinTab row and its Tab_Active stay as they are. Rows are updated one at a
    ''' time with no transaction, so an exception part way leaves earlier items changed and later
    ''' ones untouched, and the Catch gives the caller no signal. A later Create_NewDesign_Tables
    ''' reseed restores the seeded Active and Item_Active values and undoes these changes.
    ''' </summary>
    Public Sub FeatureUpdate(ByVal IdTabe As Integer, ByVal Stat As Boolean)
        ' Example: FeatureUpdate(4, False) reads tab 4's items, which are Ids 20 to 25 and 317 on
        ' the seeded table, and writes Active 0 to each of them. That drops those items from
        ' GetItem, GetItemlist, GetNewItem and GetTRecentVisit, because all four filter on
        ' ZarinItem.Active. FeatureUpdate(4, True) brings them back.
        Try
            ' Key and IV must be assigned before CreateEncryptor is called below, because
            ' CreateEncryptor uses whatever Key and IV the provider holds at that moment. key is
            ' module-wide, so these assignments stay in place for any later use.
            key.IV = Sec.Kiv
            ' DES takes an 8-byte key and an 8-byte IV. If Sec.Kkey or Sec.Kiv held a different
            ' length, the assignment would throw, and the Catch would end the method before any
            ' row is read.
            key.Key = Sec.Kkey
            ' Only two columns are needed: Id chooses the row to update, and FormName is joined
            ' onto the flag before encryption.
            Dim dt As New DataTable
            ' An IdTabe with no items gives an empty table, so the loop does nothing and the
            ' connection is never opened.
            Using da As New SqlDataAdapter("Select Id,FormName From ZarinItem Where TabId=" & IdTabe, PublicFunction.DataSource)
                ' The rows are read through PublicFunction.DataSource and written through
                ' ConectionBank. This method therefore relies on both of them reaching the
                ' database that holds ZarinItem.
                da.Fill(dt)
            End Using
            ' Each item gets its own UPDATE statement. With the seed, the number per call ranges
            ' from one (tab 9) to twenty-four (tab 21).
            For Each dr As DataRow In dt.Rows
                ' The connection is opened on the first row and stays open for the rest of the
                ' loop, then closed once after it.
                If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                ' dr("Id") is appended as its decimal text into the WHERE clause, while Active and
                ' Item_Active go as parameters whose types follow the values assigned to them.
                Using com As New SqlCommand("Update ZarinItem Set Active=@Active,Item_Active=@Item_Active Where Id=" & dr("Id"), ConectionBank)
                    ' Stat lands in ZarinItem.Active, the bit that every item reader in this
                    ' module filters on. So False hides the item everywhere in this module,
                    ' whatever the tab's own flags say.
                    com.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = Stat
                    ' FormName is NOT NULL in the ZarinItem schema, so the text always has a name
                    ' after the flag. Example: enabling an item whose FormName is DefineKala
                    ' encrypts "1DefineKala", and disabling it encrypts "0DefineKala".
                    ' CreateEncryptor builds a new transform for each row from the Key and IV set
                    ' at the top of the method.
                    com.Parameters.AddWithValue("@Item_Active", SqlDbType.VarBinary).Value = Sec.StringEncrypt(If(Stat = True, "1" & dr("FormName"), "0" & dr("FormName")), key.CreateEncryptor)
                    ' Id is ZarinItem's primary key, so each statement changes at most one row. An
                    ' item deleted between the read and the write simply changes nothing.
                    com.ExecuteNonQuery()
                    com.Parameters.Clear()
                End Using
            Next
            ' This closes the connection once, after the loop. When the tab had no items and the
            ' connection was already closed, nothing happens. If a caller had left it open, it is
            ' closed either way.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
#End Region

#Region "DataBase Fix"
    ''' <summary>
    ''' Creates ZarinMenu, ZarinTab and ZarinItem through ManageCyvovoConectionBank, and
    ''' ZarinTheme and ZarinRecentVisit through PublicFunction.ConectionBank. It then rewrites the
    ''' menu, tab, item and theme contents from the fixed seed. The CREATE steps are guarded by
    ''' existence checks; the seed steps replace existing rows on every call. Steps run in order,
    ''' and the first failure skips all later ones.
    ''' </summary>
    Public Sub Create_NewDesign_Tables()
        ' No foreign keys are declared in these CREATE statements. So the DELETE and INSERT of
        ' each seed do not depend on the other tables at the database level, and the Ids tie the
        ' tables together only by convention. The order of steps matters only because the first
        ' failure ends the whole run.
        Try
            ' ExecuteNonQuery needs an open connection. The management connection is opened once
            ' here and reused for the six statements that follow: three CREATEs and three seeds.
            If Not ManageCyvovoConectionBank.State = ConnectionState.Open Then ManageCyvovoConectionBank.Open()
            ' Existence is tested through INFORMATION_SCHEMA.COLUMNS by table name alone, so a
            ' ZarinMenu in any schema counts as present and CREATE is skipped. The second
            ' statement runs either way. When an existing table has no BackgroundImage, CREATE
            ' does not touch it, so ALTER adds the column. On the create path the column is
            ' already there, COL_LENGTH is not NULL and ALTER is skipped.
            Using com As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ZarinMenu' ) BEGIN CREATE TABLE [dbo].[ZarinMenu]( [Id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY, [FormName] [nvarchar](300) NOT NULL, [Name] [nvarchar](100) NOT NULL, [Description] [nvarchar](200) NULL, [Icon] [nvarchar](100) NULL,[BackgroundImage] [nvarchar](100),[Active] [bit] NOT NULL, [Visible] [bit] NOT NULL, [Type] [nvarchar](50) NOT NULL, [UserId] [int] NOT NULL, [orderIndex] [int] NOT NULL, [Language] [nvarchar](3) NOT NULL, [Menu_Active] [varbinary](max) NULL) END;IF COL_LENGTH ('ZarinMenu', 'BackgroundImage') IS NULL BEGIN ALTER TABLE ZarinMenu ADD [BackgroundImage] [nvarchar](100) End", ManageCyvovoConectionBank)
                ' INFORMATION_SCHEMA.COLUMNS has one row per column and lists only what the login
                ' may see. So the EXISTS test is true as soon as any column of a table named
                ' ZarinMenu is visible.
                com.ExecuteNonQuery()
            End Using
            ' The defaults for Active, Visible, Type and Order only apply to rows inserted without
            ' those columns; the seed below supplies every column. TabName allows NULL, and it is
            ' the tab name the item queries return.
            Using com As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ZarinTab' ) BEGIN CREATE TABLE [dbo].[ZarinTab]( [Id] [bigint] IDENTITY(1,1) NOT NULL PRIMARY KEY, [Name] [nvarchar](200) NOT NULL, [Active] [bit] NOT NULL DEFAULT (1), [Visible] [bit] NOT NULL DEFAULT (1), [Type] [int] NOT NULL DEFAULT (6), [UserId] [int] NOT NULL, [MenuId] [int] NOT NULL, [Language] [nvarchar](200) NOT NULL, [Order] [int] NOT NULL DEFAULT (0), [Tab_Active] [varbinary](max) NULL, [TabName] [nvarchar](200) NULL) END", ManageCyvovoConectionBank)
                ' No ALTER follows this step. An existing ZarinTab that lacks TabName or
                ' Tab_Active is left as it is, but the tab seed below names both columns. On such
                ' a table the seed would fail, and the Catch would skip every later step.
                com.ExecuteNonQuery()
            End Using
            ' CreatedDate defaults to GETDATE(), so an item inserted without it counts as the
            ' newest in GetNewItem and shows 0 days in GetItem. OrderIndex allows NULL, and NULL
            ' sorts first in GetItem. Id is bigint while TabId and MenuId are int.
            Using com As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ZarinItem' ) BEGIN CREATE TABLE [dbo].[ZarinItem]( [Id] [bigint] IDENTITY(1,1) NOT NULL PRIMARY KEY, [FormName] [nvarchar](200) NOT NULL, [Name] [nvarchar](200) NOT NULL, [Description] [nvarchar](max) NULL, [Icon] [nvarchar](200) NULL, [Tag] [nvarchar](max) NULL, [MenuId] [int] NOT NULL, [TabId] [int] NOT NULL, [Active] [bit] NOT NULL DEFAULT (1), [Visible] [bit] NOT NULL DEFAULT (1), [UserId] [int] NOT NULL, [Language] [nvarchar](200) NOT NULL, [OrderIndex] [int] NULL, [CreatedDate] [datetime] NOT NULL  DEFAULT (getdate()), [Item_Active] [varbinary](max) NULL) END", ManageCyvovoConectionBank)
                ' Here too, only a missing table triggers CREATE. The item seed lists fifteen
                ' columns, from Id to Item_Active, so an existing ZarinItem must already have all
                ' of them for the seed to succeed.
                com.ExecuteNonQuery()
            End Using
            ' Menu seed. Every call first empties ZarinMenu, so the count test that follows always
            ' finds zero and the twelve fixed rows are written again. Any change to menu rows
            ' since the last call, such as Active, Visible or Menu_Active, is replaced by these
            ' values. IDENTITY_INSERT ON lets the batch write the explicit Ids 1 to 12, which
            ' ZarinTab.MenuId and ZarinItem.MenuId refer to. It is switched OFF inside the same
            ' batch because SQL Server allows only one table per session to have it ON, and the
            ' tab and item batches that follow need it on their own tables. All twelve rows carry
            ' orderIndex 0, so the ORDER BY in GetMenu leaves their relative order to the server.
            Using com As New SqlCommand("Delete [ZarinMenu];if (select Count(Id) From [ZarinMenu]) = 0 begin " & "SET IDENTITY_INSERT [dbo].[ZarinMenu] ON " & "" + ";" + _
                                        "INSERT [dbo].[ZarinMenu] ([Id], [FormName], [Name], [Description], [Icon], [Active], [Visible], [Type], [UserId], [orderIndex], [Language], [Menu_Active]) " & _
                                        "VALUES (1, N'dashboard', N'داشبورد', N'', N'menu_dashboard', 1, 1, N'6', 1, 0, N'fa', 0x2614541A4B3A55B5B843C38C3FCD7A83) " & _
                                        ",(2, N'definitions', N'تعاریف', N'', N'menu_definitions', 1, 1, N'6', 1, 0, N'fa', 0xCF72D3A0B2BBA114CED9E0990915F330) " & _
                                        ",(3, N'relations', N'روابط', N'', N'menu_relations', 1, 1, N'6', 1, 0, N'fa', 0x8792CD50E8B21BD6D4CF234788CCEEF7) " & _
                                        ",(4, N'operations', N'عملیات حسابداری', N'', N'menu_operations', 1, 1, N'6', 1, 0, N'fa', 0x886FFD8FAD215BD26939AA7BC8052460) " & _
                                        ",(5, N'warehousing', N'مدیریت انبار', N'', N'menu_warehousing', 1, 1, N'6', 1, 0, N'fa', 0x559C4535D82447B5F0747713661313DB) " & _
                                        ",(6, N'customers', N'مدیریت طرف حساب', N'', N'menu_customers', 1, 1, N'6', 1, 0, N'fa', 0xDB38088F106E5BD392D59DCEC0EE1C33) " & _
                                        ",(7, N'financial', N'مدیریت مالی', N'', N'menu_financial', 1, 1, N'6', 1, 0, N'fa', 0x231268D7386A501065E493BF538EE899) " & _
                                        ",(8, N'sales', N'مدیریت فروش', N'', N'menu_sales', 1, 1, N'6', 1, 0, N'fa', 0xA45EEBDD2BE466F4) " & _
                                        ",(9, N'applications', N'مدیریت اپلیکیشن ها', N'', N'menu_applications', 1, 1, N'6', 1, 0, N'fa', 0xCABE744123CCC7F10B8B1C429146A4A2) " & _
                                        ",(10, N'reports', N'گزارشات', N'', N'menu_reports', 1, 1, N'6', 1, 0, N'fa', 0xC6ED5A078AE41AE6EB153BD7191FE8D4) " & _
                                        ",(11, N'plugins', N'زیر سیستم ها', N'', N'menu_plugins', 1, 1, N'6', 1, 0, N'fa', 0x35E0782A172C421EC5D3AE07DEB471B0) " & _
                                        ",(12, N'settings', N'تنظیمات', N'', N'menu_settings', 1, 1, N'6', 1, 0, N'fa', 0x5A6748C4C71AFDF4C5F40168DB7C0840) " & _
                                        ";SET IDENTITY_INSERT [dbo].[ZarinMenu] OFF" & _
                                        " end", ManageCyvovoConectionBank)
                ' DELETE, the count test and the INSERT travel as one command, with no explicit
                ' transaction. An error inside the INSERT can therefore leave ZarinMenu empty
                ' after the DELETE has run, and the exception then skips every later step. On
                ' success, GetMenu returns these twelve rows.
                com.ExecuteNonQuery()
            End Using
            ' Tab seed, same empty-and-refill pattern as the menu batch. Ids are explicit and not
            ' contiguous (25, 29 and 43 are absent), and each MenuId ties a tab to one of the
            ' twelve menu Ids. ZarinItem.TabId in the next batch depends on these exact Ids, so
            ' renumbering a tab means renumbering its items too. Name holds the display text that
            ' GetTab returns, and TabName holds the code name that the item queries return. Order
            ' only sorts tabs within one menu, since GetTab filters by MenuId. Repeated Order
            ' values in different menus, such as 18 and 19, never meet in one result.
            Using com As New SqlCommand("Delete [ZarinTab];if (select Count(Id) From [ZarinTab]) = 0 begin " & _
                                        "SET IDENTITY_INSERT [dbo].[ZarinTab] ON " & _
                                        "" + ";" + _
                                        "INSERT [dbo].[ZarinTab] ([Id], [Name], [Active], [Visible], [Type], [UserId], [MenuId], [Language], [Order], [Tab_Active], [TabName]) " & _
                                        "VALUES (1, N'طرف حساب و مناطق', 1, 1, 6, 1, 2, N'fa', 1, 0x5C6F67CA65861DD1B39B7F0FA26F9614ECB296F7CC536921, N'Tab_PeopleAndPart') " & _
                                        ",(2, N'کاربران', 1, 1, 6, 1, 2, N'fa', 2, 0xF66DC7C79D8522713EBDAA56168E0D10, N'Tab_DefineUser') " & _
                                        ",(3, N'مالی', 1, 1, 6, 1, 2, N'fa', 3, 0xA0C8C3D8450AD850CEF9DFEDAAA78E48, N'Tab_Financial') " & _
                                        ",(4, N'کالا و انبار', 1, 1, 6, 1, 2, N'fa', 4, 0xF66DC7C79D852271EFCD19DA31EF9982FC48F5D841620FC8, N'Tab_DefineKalaAndAnbar') " & _
                                        ",(5, N'اول دوره', 1, 1, 6, 1, 2, N'fa', 5, 0xA2CC6EA25593DB6B4E3DC0FE6B4D1ADD, N'Tab_OneTime') " & _
                                        ", (6, N'گزارشات طرف حساب', 1, 1, 6, 1, 6, N'fa', 6, 0xA0195795548C4757081C51B7178210F3FE154F14AF32E526, N'Tab_ReportPeople') " & _
                                        ", (7, N'کاربر', 1, 1, 6, 1, 3, N'fa', 7, 0xDBAED6856789E3D57DD173F66393E3F33EAED8A780000672, N'Tab_RelationUsers') " & _
                                        ", (8, N'ویزیتور', 1, 1, 6, 1, 3, N'fa', 8, 0xDBAED6856789E3D588951DDCA420E78A09B4AEE5A83DCD00, N'Tab_RelationVisitor') " & _
                                        ", (9, N'موزع و مامور توزیع', 1, 1, 6, 1, 3, N'fa', 9, 0xDBAED6856789E3D5A71DBDF424D8C5240583B8A76C938FA2477E9DFA2F6269F1, N'Tab_Relationdistribution') " & _
                                        ", (10, N'کالا و انبار', 1, 1, 6, 1, 3, N'fa', 10, 0xDBAED6856789E3D55C52D3BEFC4419C4DFCB1D1CE3346F0D6366FD0F8E199684, N'Tab_RelationKalaAndAnbar') " & _
                                        ", (11, N'تخفیفات و جوایز', 1, 1, 6, 1, 3, N'fa', 11, 0xDBAED6856789E3D5019CC084D4EF7C294E15677C1CA6B6EE, N'Tab_RelationDiscounts') " & _
                                        ", (12, N'روابط فروش', 1, 1, 6, 1, 3, N'fa', 12, 0xDBAED6856789E3D54A39224608FE8293AB35C1B848E55EF9, N'Tab_RelationSales') " & _
                                        ", (13, N'تنظیمات عمومی', 1, 1, 6, 1, 9, N'fa', 13, 0xC9FDBF0FC2132A77AE988BC181001C27C31A7F103DDB4677, N'Tab_GeneralSettingsApp') " & _
                                        ", (14, N'اپلیکیشن بازاریاب', 1, 1, 6, 1, 9, N'fa', 14, 0xF965E9B048699F9BA9378AAB1E9108E6, N'Tab_AppVisitor') " & _
                                        ", (15, N'اپلیکیشن مشتریان', 1, 1, 6, 1, 9, N'fa', 15, 0xF965E9B048699F9B99A008D580EF51B0, N'Tab_AppOrder') " & _
                                        ", (16, N'اپلیکیشن انبارداری', 1, 1, 6, 1, 9, N'fa', 16, 0xF965E9B048699F9B6B5AF13B03A56B564AA2F342CD372D33, N'Tab_AppWarehousing') " & _
                                        ", (17, N'اپلیکیشن منیج بورد', 1, 1, 6, 1, 9, N'fa', 17, 0xF965E9B048699F9B66CE8E2772DC53498196891B75F148C0, N'Tab_AppManageBoard') " & _
                                        ", (18, N'صدور فاکتور', 1, 1, 6, 1, 4, N'fa', 18, 0x191F0F416FF45453A091668A2084E04D, N'Tab_Factor') " & _
                                        ", (19, N'امور مالی', 1, 1, 6, 1, 4, N'fa', 19, 0xA0C8C3D8450AD85067A1C9A88EBDE6A98421EA78C186656A, N'Tab_FinancialProcesses') " & _
                                        ", (20, N'استعلامات', 1, 1, 6, 1, 4, N'fa', 20, 0xFCF5F8BBE6AF1FB40EB0BBF2DFC787E1, N'Tab_Queries') " & _
                                        ", (21, N'حسابداری مالی', 1, 1, 6, 1, 4, N'fa', 21, 0xA0C8C3D8450AD850D2271AC248BEEBC280583BA53EA17517A0982ABBA9F7F4B4, N'Tab_FinancialAccounting') " & _
                                        ", (22, N'پنل پیامکی', 1, 1, 6, 1, 11, N'fa', 22, 0xE64B28205857DD637453C9DD8D1A036E, N'Tab_SMSpanel') " & _
                                        ", (23, N'فروشگاه ساز', 1, 1, 6, 1, 9, N'fa', 19, 0x93D5FB22D14AE2EAB46B33E11413FB08, N'Tab_StoreMaker') " & _
                                        ", (24, N'سامانه های مالیاتی', 1, 1, 6, 1, 11, N'fa', 24, 0x8B7B732471F9306F7D0B26DCB73B3C0D, N'Tab_Taxsystem')" & _
                                        ",(26, N'سامانه غذا و داور', 1, 1, 6, 1, 11, N'fa', 26, 0x1D07AE7E0F8DF8B2BEA3388FB79B03C7, N'Tab_TTAC') " & _
                                        ", (27, N'تنظیمات عمومی', 1, 1, 6, 1, 12, N'fa', 27, 0xC9FDBF0FC2132A77AE988BC181001C27097643F2C3B12CC4, N'Tab_GeneralSettings') " & _
                                        ", (28, N'تنظیمات سیستمی', 1, 1, 6, 1, 12, N'fa', 28, 0x854DEC8B94E0BCA415385485F2EE23EEDE1D6337749380BF, N'Tab_SystemSettings') " & _
                                        ", (30, N'گزارشات انبار', 1, 1, 6, 1, 5, N'fa', 30, 0xA0195795548C475771F6E8D91C0B1741940F9C5677A09B08, N'Tab_ReportAnbar') " & _
                                        ", (31, N'گزارشات کالا', 1, 1, 6, 1, 5, N'fa', 31, 0xA0195795548C4757490BB9DC97E0A179, N'Tab_ReportKala') " & _
                                        ", (32, N'عملیات', 1, 1, 6, 1, 5, N'fa', 32, 0x7588AE9DD8FD8A535CB6F8488566327D1D3C35512E2028EF, N'Tab_OperationsAnbar') " & _
                                        ", (33, N'گزاراشات مالی', 1, 1, 6, 1, 7, N'fa', 33, 0xA0195795548C4757F9ABFFA4129CA097F6446EF9A1C1C70E, N'Tab_ReportFinancial') " & _
                                        ", (34, N'گزارشات سود و زیان', 1, 1, 6, 1, 7, N'fa', 34, 0xA0195795548C475719C29779BF11E4CF9BC79364A17C09D7, N'Tab_ReportsodKhales') " & _
                                        ", (35, N'گزارشات مدیریت فروش', 1, 1, 6, 1, 8, N'fa', 35, 0x8D09B09D27F5C760B78525353F130C46AA24539C7EB8B1B6259773E761BA1A18, N'Tab_SalesManagementReports') " & _
                                        ", (36, N'گزارشات مدیریتی', 1, 1, 6, 1, 10, N'fa', 36, 0x8CA22DFC982E43DFF736D5E214E6582DFFFDBF9588F3ABE2, N'Tab_ManagementReports') " & _
                                        ", (37, N'گزارشات نموداری', 1, 1, 6, 1, 10, N'fa', 37, 0x79EB59B9ABE071C60312B7BB20F29E1EEE011466E68A056E, N'Tab_GraphicalReports') " & _
                                        ", (38, N'CRM', 1, 1, 6, 1, 11, N'fa', 38, 0xF468EBDFF7FAD9036605730D4C3F5E6E, N'Tab_CRM') " & _
                                        ", (39, N'حقوق و دستمزد', 1, 1, 6, 1, 11, N'fa', 39, 0x8D09B09D27F5C760E346C0B33FBE2EE3, N'Tab_Salary') " & _
                                        ", (40, N'داشبورد مدیریتی', 1, 1, 6, 1, 11, N'fa', 40, 0x8CA22DFC982E43DFD510DB984F626078E04A9420C2D87AE2, N'Tab_ManageDashboard') " & _
                                        ", (41, N'تاریخ انقضا', 1, 1, 6, 1, 11, N'fa', 41, 0x3501301CC5012B15C1B683710C249A27B9D953442C7771F0, N'Tab_ExpirationDate') " & _
                                        ", (42, N'ارتباط با کارتخوان', 1, 1, 6, 1, 11, N'fa', 42, 0xD1D689EAF8C691A7CD31B399A05C059B, N'Tab_DevicePos')" & _
                                        ",(44, N'هلدینگ', 1, 1, 6, 1, 11, N'fa', 43, 0x67556ECF42AF6CAA75029B323370798C, N'Tab_Holding')" & _
                                        ",(45, N'کاتالوگ ساز', 1, 1, 6, 1, 9, N'fa', 18, 0x56428D6890BD82521C93A40371BA5F2FE4E0943406805DBC, N'Tab_CatalogMaker')" & _
                                        ",(46, N'خط تولید', 1, 1, 6, 1, 11, N'fa', 25, 0x460FAEB9F78CF6448A9F1EA1068E9D5E1B2AB146D98AA921, N'Tab_ProductionLine') " & _
                                        "; " & _
                                        "SET IDENTITY_INSERT [dbo].[ZarinTab] OFF" & _
                                        " End", ManageCyvovoConectionBank)
                ' After this batch ZarinTab holds 43 rows. With explicit Ids inserted, the
                ' identity value is at least 46, so a later insert that omits Id gets 47 or
                ' higher. Ids that were used before the DELETE can push that number further up.
                com.ExecuteNonQuery()
            End Using
            ' Item seed, with the same empty-and-refill pattern as the menu and tab batches. The
            ' Ids are explicit and skip some values: 40, 73, 74, 84 and 258 are absent. Every
            ' TabId and MenuId points at a seeded tab and menu, so the inner joins in GetItem and
            ' GetItemlist keep every row. Several FormName values repeat under different tabs,
            ' such as FrmRasChk, FrmPosheshM, Role_Access and FrmNotificationCenter. Some names
            ' begin with ChrW(&HA0), a no-break space, so comparing them against text typed with
            ' an ordinary space will not match.
            Using com As New SqlCommand("DELETE [ZarinItem]; " & _
                                        "IF ( SELECT Count(Id) FROM [ZarinItem] ) = 0 BEGIN SET IDENTITY_INSERT [dbo].[ZarinItem] ON; " & _
                                        "INSERT [dbo].[ZarinItem] ( [Id] ,[FormName] ,[Name] ,[Description] ,[Icon] ,[Tag] ,[MenuId] ,[TabId] ,[Active] ,[Visible] ,[UserId] ,[Language] ,[OrderIndex] ,[CreatedDate] ,[Item_Active] ) " & _
                                        "VALUES " & _
                                        "( 1 ,N'DefinePeople' ,N'طرف حساب' ,N'' ,N'item_DefinePeople' ,N'استان، شهر، مسیر' ,2 ,1 ,1 ,1 ,1 ,N'fa' ,2 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x61E00514FF79F9CC6E7DA7F6FB488EAA ) " & _
                                        ",( 2 ,N'Mobile_ListPeople' ,N' طرف حساب موقت' ,NULL ,N'item_Mobile_ListPeople' ,N'طرف حساب، مشتری' ,2 ,1 ,1 ,1 ,1 ,N'fa' ,3 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE7F87EAEF025511F742F241D19BD107DE615F3D21B589793 ) " & _
                                        ",( 3 ,N'Frm_People_AddedValue' ,N'طرف حساب ارزش افزوده' ,NULL ,N'item_Frm_People_AddedValue' ,N'شهر،' ,2 ,1 ,1 ,1 ,1 ,N'fa' ,4 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7B9B45C6A725BCB370295FE6F263B6BD4DD1E6D45526D5AC ) " & _
                                        ",( 4 ,N'DefineGroupP' ,N'گروه ویژه' ,NULL ,N'item_DefineGroupP' ,NULL ,2 ,1 ,1 ,1 ,1 ,N'fa' ,1 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF700800A782129FDA1DC525C26ADF19C ) " & _
                                        ",( 5 ,N'DefinePart' ,N'پارت' ,NULL ,N'item_DefinePart' ,NULL ,2 ,1 ,1 ,1 ,1 ,N'fa' ,5 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x61E00514FF79F9CC6B48EDD953AB44AB ) " & _
                                        ",( 6 ,N'FrmUserAccount' ,N'کاربر' ,NULL ,N'item_FrmUserAccount' ,NULL ,2 ,2 ,1 ,1 ,1 ,N'fa' ,6 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA58BE31A7C448BFD10620B52B5EC7498 ) " & _
                                        ",( 7 ,N'DefineVisitor' ,N'ویزیتور' ,NULL ,N'item_DefineVisitor' ,NULL ,2 ,2 ,1 ,1 ,1 ,N'fa' ,7 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x20EB0E761C894B33B9CCBF2FB32FABDA ) " & _
                                        ",( 8 ,N'Define_Driver' ,N'مامور توزیع و راننده' ,NULL ,N'item_Define_Driver' ,NULL ,2 ,2 ,1 ,1 ,1 ,N'fa' ,8 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x18016FC4A1752394F414F3833EA3932A ) " & _
                                        ",( 9 ,N'FrmUserPass' ,N'تغییر رمز کاربر' ,NULL ,N'item_FrmUserPass' ,NULL ,2 ,2 ,1 ,1 ,1 ,N'fa' ,9 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA58BE31A7C448BFD40355C8E3BF0B735 ) " & _
                                        ",( 10 ,N'DefineSarmayeh' ,N'سرمایه گذار' ,NULL ,N'item_DefineSarmayeh' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,10 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE487EEDBBB483A9C97C9FD79C80C5B4D ) " & _
                                        ",( 11 ,N'DefineAmval' ,N'تعریف اموال' ,NULL ,N'item_DefineAmval' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,11 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x05B08487CCB2C808398FBD3ADC50E55A ) " & _
                                        ",( 12 ,N'DefineCharge' ,N'تعریف هزینه' ,NULL ,N'item_DefineCharge' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,12 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x587079ECFB88C3EBDAFABE990FCB133D ) " & _
                                        ",( 13 ,N'DefineDaramad' ,N'تعریف درآمد' ,NULL ,N'item_DefineDaramad' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,13 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD56B29C5D20517E351A9FA1A00B3C246 ) " & _
                                        ",( 14 ,N'DefineService' ,N'خدمات' ,NULL ,N'item_DefineService' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,14 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE487EEDBBB483A9C9966EC4205966EA3 ) " & _
                                        ",( 15 ,N'DefineBox' ,N'صندوق' ,NULL ,N'item_DefineBox' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,15 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x058291EC8678B4F15240232FB865833A ) " & _
                                        ",( 16 ,N'DefineBank' ,N' بانک' ,NULL ,N'item_DefineBank' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,16 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x058291EC8678B4F1197991954D1EB077 ) " & _
                                        ",( 17 ,N'DefineOtherBank' ,N'لیست بانک ها' ,NULL ,N'item_DefineOtherBank' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,17 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x216F34EFAC9C26875729349C3F5E430392195EF59E26C05B ) " & _
                                        ",( 18 ,N'Manage_Chk_Bank' ,N'دسته چک ها' ,NULL ,N'item_Manage_Chk_Bank' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,18 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E088EC70579792AD4BBB29B9C952B580BAE69D2BD9A5D29 ) " & _
                                        ",( 19 ,N'FrmReportDebt' ,N'بدهی مشکوک الوصول' ,NULL ,N'item_FrmReportDebt' ,NULL ,2 ,3 ,1 ,1 ,1 ,N'fa' ,19 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69519413EAC2DB0C63 ) " & _
                                        ",( 20 ,N'DefineAnbar' ,N'انبار' ,NULL ,N'item_DefineAnbar' ,NULL ,2 ,4 ,1 ,1 ,1 ,N'fa' ,20 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x05B08487CCB2C808F00E00431252B353 ) " & _
                                        ",( 21 ,N'DefineKala' ,N' کالا' ,NULL ,N'item_DefineKala' ,NULL ,2 ,4 ,1 ,1 ,1 ,N'fa' ,21 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x70FF1094C93F4B7A01E88ED12670A317 ) " & _
                                        ",( 22 ,N'DefineGroup' ,N'گروه کالا' ,NULL ,N'item_DefineGroup' ,NULL ,2 ,4 ,1 ,1 ,1 ,N'fa' ,22 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF700800A782129FD99028F4138BE1F1E ) " & _
                                        ",( 23 ,N'DefineDefine_Vahed' ,N'واحد کالا' ,NULL ,N'item_DefineDefine_Vahed' ,NULL ,2 ,4 ,1 ,1 ,1 ,N'fa' ,23 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD56B29C5D20517E3128BF660D883383994636C67895E3CA6 ) " & _
                                        ",( 24 ,N'FrmDefineSabad' ,N'سبد کالا' ,N'' ,N'item_FrmDefineSabad' ,N'' ,2 ,4 ,1 ,1 ,1 ,N'fa' ,24 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438FA45952C979122C2 ) " & _
                                        ",( 25 ,N'Frm_Define_AddedValue' ,N'کالای دارای ارزش افزوده' ,NULL ,N'item_Frm_Define_AddedValue' ,NULL ,2 ,4 ,1 ,1 ,1 ,N'fa' ,25 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8AB05224166B42C7AE8A053F0AA3771B2FA80B74946166FD ) " & _
                                        ",( 26 ,N'Kala_OneTime' ,N'موجودی اولیه کالا' ,NULL ,N'item_Kala_OneTime' ,NULL ,2 ,5 ,1 ,1 ,1 ,N'fa' ,26 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE2798676B8EB438FD036649715D70DFB ) " & _
                                        ",( 27 ,N'Check_Ontime' ,N'موجودی اولیه اسناد' ,NULL ,N'item_Check_Ontime' ,NULL ,2 ,5 ,1 ,1 ,1 ,N'fa' ,27 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE40194188538B6FE899FCE37E968685F ) " & _
                                        ",( 28 ,N'TrazOne' ,N' تراز اول دوره' ,NULL ,N'item_TrazOne' ,NULL ,2 ,5 ,1 ,1 ,1 ,N'fa' ,28 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAA19247B4F204AC2FF8CA0ACFC049974 ) " & _
                                        ",( 29 ,N'FrmDelayFactor_0' ,N'وعده اول دوره' ,NULL ,N'item_FrmDelayFactor_0' ,NULL ,2 ,5 ,1 ,1 ,1 ,N'fa' ,29 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7954EBFCD2FC48D57655F99E9BF7F31B90D4CAF328537C52 ) " & _
                                        ",( 30 ,N'DefinePTF' ,N'کاربر و طرف حساب' ,NULL ,N'item_DefinePTF' ,NULL ,3 ,7 ,1 ,1 ,1 ,N'fa' ,30 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x61E00514FF79F9CC8FC1C9856B7BEAD3 ) " & _
                                        ",( 31 ,N'DefineUserNotRP' ,N'" & ChrW(&HA0) & " کاربر و طرف حساب ممنوعه' ,NULL ,N'item_DefineUserNotRP' ,NULL ,3 ,7 ,1 ,1 ,1 ,N'fa' ,31 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC5AA5A84DB619E042CE3D47F8F6E9D447D07240B65DEB4 ) " & _
                                        ",( 32 ,N'DefineUTB' ,N' کاربر و  صندوق' ,N'' ,N'item_DefineUTB' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,32 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC5AA5A84DB619E03D743F1D5BE77C7 ) " & _
                                        ",( 33 ,N'FrmDefine_UserAndBank' ,N'کاربر و بانک' ,NULL ,N'item_FrmDefine_UserAndBank' ,NULL ,3 ,7 ,1 ,1 ,1 ,N'fa' ,33 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044383B3BFBF3A721E32A15FF048DD5480356 ) " & _
                                        ",( 34 ,N'DefineUTA' ,N'کاربر و  انبار' ,N'' ,N'item_DefineUTA' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,34 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC5AA5A84DB619EEFC62556F00447A9 ) " & _
                                        ",( 35 ,N'FrmDefineUserRVisitor' ,N'کابر و ویزیتور' ,N'' ,N'item_FrmDefineUserRVisitor' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,35 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438260BC1BDA6C5AE372F3A4B395C7DCC26 ) " & _
                                        ",( 36 ,N'FrmDefineUserRSabad' ,N'کاربر  و سبد' ,N'' ,N'item_FrmDefineUserRSabad' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,36 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044383C5F1F9BC3999DBDB5C20337289ADDFE ) " & _
                                        ",( 37 ,N'FrmDefineUserRCity' ,N'کاربر و شهرستان' ,NULL ,N'item_FrmDefineUserRCity' ,NULL ,3 ,7 ,1 ,1 ,1 ,N'fa' ,37 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438A4B106CDA18352EF7109515CB1782FFF ) " & _
                                        ",( 38 ,N'FrmDefineUserRSarmayeh' ,N'" & ChrW(&HA0) & "کاربر و سرمایه ممنوعه' ,NULL ,N'item_FrmDefineUserRSarmayeh' ,NULL ,3 ,7 ,1 ,1 ,1 ,N'fa' ,38 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044383C5F1F9BC3999DBDE509432AD00D2D2D ) " & _
                                        ",( 39 ,N'FrmDefineUserRCharge' ,N'کاربر  و هزینه ممنوعه' ,N'' ,N'item_FrmDefineUserRCharge' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,39 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438A4B106CDA18352EFDD82FDCEBF42AD5F ) " & _
                                        ",( 41 ,N'DefineDirectVTP' ,N' ویزیتور و طرف حساب' ,NULL ,N'item_DefineDirectVTP' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,41 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xD56B29C5D20517E3D1010F710CC2495F67ABB907B4C243E0 ) " & _
                                        ",( 42 ,N'DefineVTP' ,N'ویزیتور و طرف حساب ممنوعه' ,NULL ,N'item_DefineVTP' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,42 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x20EB0E761C894B335AB28E64CF67A1B4 ) " & _
                                        ",( 43 ,N'DefineVPR' ,N'ویزیتور و مسیر' ,NULL ,N'item_DefineVPR' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,43 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x20EB0E761C894B33FBE3A77B71B1D45E ) " & _
                                        ",( 44 ,N'DefineVTA' ,N'ویزیتور و انبار' ,NULL ,N'item_DefineVTA' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,44 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x20EB0E761C894B33960587E60D145AEC ) " & _
                                        ",( 45 ,N'DefinePDR' ,N'ویزیتور و مسیر روز' ,NULL ,N'item_DefinePDR' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,45 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x61E00514FF79F9CCDEEFB162C705D420 ) " & _
                                        ",( 46 ,N'PathVGroupP' ,N'" & ChrW(&HA0) & "ویزیتورو مسیر و گروه ویژه' ,NULL ,N'item_PathVGroupP' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,46 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x43C44F2BA717FBE6C51A18EA391F914E ) " & _
                                        ",( 47 ,N'FrmDefineCycleVisit' ,N' ویزیتور و سیکل ویزیت' ,NULL ,N'item_FrmDefineCycleVisit' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,47 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044389C104BEEDECB8CB552313EAC4CC2203F ) " & _
                                        ",( 48 ,N'DefineVisitorNotRGroup' ,N' ویزیتور و گروه ویژه' ,NULL ,N'item_DefineVisitorNotRGroup' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,48 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x20EB0E761C894B339182B202308BA531B1BF1C3A6652D62C ) " & _
                                        ",( 49 ,N'FrmVisitorBank' ,N'ویزیتور و بانک' ,NULL ,N'item_FrmVisitorBank' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,49 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA2DE79A00A431D726974BB387441A8D7 ) " & _
                                        ",( 50 ,N'FrmVisitorRBox' ,N'ویزیتور و صندوق' ,NULL ,N'item_FrmVisitorRBox' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,50 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA2DE79A00A431D72475179E42835FB2A ) " & _
                                        ",( 51 ,N'FrmSabadRVisitor' ,N' ویزیتور و سبد' ,NULL ,N'item_FrmSabadRVisitor' ,NULL ,3 ,8 ,1 ,1 ,1 ,N'fa' ,51 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA08672347967F870D3244AB78280D77EA66 ) " & _
                                        ",( 52 ,N'FrmDistributerBank' ,N' مامور توزیع و بانک' ,NULL ,N'item_FrmDistributerBank' ,NULL ,3 ,9 ,1 ,1 ,1 ,N'fa' ,52 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xF68BEDA0E680A998B8257BFC2D4F8866C249565996B171B2 ) " & _
                                        ",( 53 ,N'DefineCostKala' ,N'کالا و قیمت در شهرستان' ,NULL ,N'item_DefineCostKala' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,53 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x587079ECFB88C3EB11E071D0DC862967 ) " & _
                                        ",( 54 ,N'FrmListPromotion' ,N'کالا و قیمت ویژه' ,NULL ,N'item_FrmListPromotion' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,54 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD625739C693E5802DEA933E392DFFB434E65FFB4C3B0F905 ) " & _
                                        ",( 55 ,N'Frm_GroupKalaPromotion' ,N'گروه کالا و قیمت ویژه' ,NULL ,N'item_Frm_GroupKalaPromotion' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,55 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8550D1AB963BBB9E7F6DB5AB90A0104506795361D10570AF ) " & _
                                        ",( 56 ,N'FrmSabadRPeople' ,N'سبد کالا و گروه ویژه' ,NULL ,N'item_FrmSabadRPeople' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,56 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA089703699EAA3CB25DE8A5C1A628062318 ) " & _
                                        ",( 57 ,N'FrmDefineSabadKala' ,N'کالا و سبد' ,NULL ,N'item_FrmDefineSabadKala' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,57 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438EBEC5D983AC60BED138E6E29E991F656 ) " & _
                                        ",( 58 ,N'DefineKalaRate' ,N'کالا و وعده تسویه' ,NULL ,N'item_DefineKalaRate' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,58 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x70FF1094C93F4B7A7114BF3229F80BD7 ) " & _
                                        ",( 59 ,N'DefineCostKalaDarsad' ,N'قیمت گذاری کالا' ,NULL ,N'item_DefineCostKalaDarsad' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,59 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x587079ECFB88C3EBBC6AB87B640FF8B286C298B93733B367 ) " & _
                                        ",( 60 ,N'FrmManageKalaPrice' ,N'قیمت گذاری کالا(تاریخ انقضا)' ,NULL ,N'item_FrmManageKalaPrice' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,60 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0x78ADEBD1287DAF557335F7471A320F630F4E9EB5CF216827 ) " & _
                                        ",( 61 ,N'FrmDefineGroup_P_Anbar' ,N' گروه وِیژه مشتری و انبار ' ,N'' ,N'item_FrmDefineGroup_P_Anbar' ,N'' ,3 ,10 ,1 ,1 ,1 ,N'fa' ,61 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438A4992A755615453ABAE1BE6B533C0EB3 ) " & _
                                        ",( 62 ,N'FrmDefineGoalSabadKala' ,N'هدف سبد کالا' ,NULL ,N'item_FrmDefineGoalSabadKala' ,NULL ,3 ,10 ,1 ,1 ,1 ,N'fa' ,62 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044384654195E0C12CA8AE9B16841927B608A ) " & _
                                        ",( 63 ,N'FrmDefineVisitorSharekala' ,N'سهمیه بندی ویزیتور _ کالا ' ,N'' ,N'item_FrmDefineVisitorSharekala' ,N'' ,3 ,10 ,1 ,1 ,1 ,N'fa' ,63 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438DA11A15B09BDD98334ED178CE5012B5E7ABF8B814B6C8AAF ) " & _
                                        ",( 64 ,N'FrmSabadRDiscount' ,N'سبدکالا و تخفیف حجمی-ریالی' ,N'' ,N'item_FrmSabadRDiscount' ,N'' ,3 ,11 ,1 ,1 ,1 ,N'fa' ,64 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA087408B572994295DB4C19942490FE44E1 ) " & _
                                        ",( 65 ,N'FrmSabadRDiscount1' ,N'سبدکالا و تخفیف حجمی-عددی' ,N'' ,N'item_FrmSabadRDiscount1' ,N'' ,3 ,11 ,1 ,1 ,1 ,N'fa' ,65 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA087408B572994295DB41813961CE8B55CC ) " & _
                                        ",( 66 ,N'FrmKalaRDiscount' ,N'کالا و تخفیف نقدی-اعلامی' ,N'' ,N'item_FrmKalaRDiscount' ,N'' ,3 ,11 ,1 ,1 ,1 ,N'fa' ,66 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAEC48EC14075C3A5EBACEA3E8346E0FD9EFA9F175743A94F ) " & _
                                        ",( 67 ,N'FrmSabadRDiscount3' ,N'سبد و تخفیف نقدی-اعلامی' ,N'' ,N'item_FrmSabadRDiscount3' ,N'' ,3 ,11 ,1 ,1 ,1 ,N'fa' ,67 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA087408B572994295DB7332F6B169C6D0FF ) " & _
                                        ",( 68 ,N'FrmSabadRowRAward' ,N'سطر کالا ی فاکتورو جایزه' ,NULL ,N'item_FrmSabadRowRAward' ,NULL ,3 ,11 ,1 ,1 ,1 ,N'fa' ,68 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB9DAD9843ACFAA08E19F4B4069C3E474537355329A6C5990 ) " & _
                                        ",( 69 ,N'FrmFactorRowRDiscount' ,N'سطر کالای فاکتور و تخفیف' ,NULL ,N'item_FrmFactorRowRDiscount' ,NULL ,3 ,11 ,1 ,1 ,1 ,N'fa' ,69 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9F7559085399D537AE354E9A92F5BBA565 ) " & _
                                        ",( 70 ,N'DefineKalaDiscount' ,N'کالا و جایزه' ,NULL ,N'item_DefineKalaDiscount' ,NULL ,3 ,11 ,1 ,1 ,1 ,N'fa' ,70 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x70FF1094C93F4B7AD9A59EF365F59F02CF305885FC1CA7B2 ) " & _
                                        ",( 71 ,N'DefineSabadDiscount' ,N'سبد کالا و جایزه' ,N'' ,N'item_DefineSabadDiscount' ,N'' ,3 ,11 ,1 ,1 ,1 ,N'fa' ,71 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE487EEDBBB483A9C56FB734C5644F59C39393B2A55DDF16A ) " & _
                                        ",( 72 ,N'FrmSalesRelations' ,N'تعریف روابط فروش' ,N'' ,N'item_FrmSalesRelations' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,72 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6C8354D73AC3C36DFDD686C1C20257EB61CC3C7D628F835A ) " & _
                                        ",( 75 ,N'RelationListVisitorFrosh_One' ,N' فروش هدف ویزیتور  بر حسب گروه اصلی' ,N'' ,N'item_RelationListVisitorFrosh_One' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,75 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA7BD956CF102AD60DF024CBEA5D7F0334075E8D4AD1FF1B618 ) " & _
                                        ",( 76 ,N'RelationListVisitorFrosh_Two' ,N' فروش هدف ویزیتور  برحسب گروه فرعی' ,N'' ,N'item_RelationListVisitorFrosh_Two' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,76 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA7BD956CF102AD60DF024CBEA5D7F033401D0E0F5DD976E237 ) " & _
                                        ",( 77 ,N'RelationListVisitorFrosh' ,N' فروش هدف ویزیتور بر حسب کالا' ,N'' ,N'item_RelationListVisitorFrosh' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,77 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA7BD956CF102AD60DF024CBEA5D7F033403A22AB1E969BED74 ) " & _
                                        ",( 78 ,N'FrmDefine_SellPowerCraft' ,N' پورسانت بر حسب قیمت ویزیتور' ,N'' ,N'item_FrmDefine_SellPowerCraft' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,78 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF044381FED4BC957C5D5784C6ABE27C29FA7EF2E420E3473050F9A ) " & _
                                        ",( 79 ,N'RelationListUserFrosh_One' ,N' فروش هدف کاربر بر حسب گروه اصلی' ,N'' ,N'item_RelationListUserFrosh_One' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,79 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA77ADEB6B215A24EB7E820BB7F06A6168A36D4358FD656833B ) " & _
                                        ",( 80 ,N'RelationListUserFrosh_Two' ,N' فروش هدف کاربر بر حسب گروه فرعی' ,N'' ,N'item_RelationListUserFrosh_Two' ,N'' ,3 ,12 ,1 ,1 ,1 ,N'fa' ,80 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA77ADEB6B215A24EB7638A95E4145F7F6EBF1C664F9B8E8EA0 ) " & _
                                        ",( 81 ,N'RelationListUserFrosh' ,N'فروش هدف کاربر برحسب کالا' ,NULL ,N'item_RelationListUserFrosh' ,NULL ,3 ,12 ,1 ,1 ,1 ,N'fa' ,81 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC1FF1CBA2BA9FAA77ADEB6B215A24EB77CEBAB3ED5A817BD ) " & _
                                        ",( 82 ,N'FrmFactor_0' ,N'فاکتور خرید ' ,NULL ,N'item_FrmFactor_0' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,82 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9F1009B7C0618BC747 ) " & _
                                        ",( 83 ,N'FrmFactor_1' ,N'برگشت از خرید' ,NULL ,N'item_FrmFactor_1' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,83 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9FD87B6F08CAE2FB29 ) " & _
                                        ",( 85 ,N'FrmFactor_10' ,N'پیش فاکتور خرید' ,NULL ,N'item_FrmFactor_10' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,85 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9F4581BADF4216B0DE ) " & _
                                        ",( 86 ,N'FrmFactor_3' ,N' فاکتور فروش' ,N'' ,N'item_FrmFactor_3' ,N'' ,4 ,18 ,1 ,1 ,1 ,N'fa' ,86 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9FD522C69DA07A8845 ) " & _
                                        ",( 87 ,N'FrmFactor_4' ,N'برگشت از فروش' ,NULL ,N'item_FrmFactor_4' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,87 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9FC48E4443177EDD7A ) " & _
                                        ",( 88 ,N'FrmFactor_6' ,N'ضایعات' ,NULL ,N'item_FrmFactor_6' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,88 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9F714784E9FF6B0F12 ) " & _
                                        ",( 89 ,N'FrmFactor_7' ,N'پیش فاکتور فروش' ,NULL ,N'item_FrmFactor_7' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,89 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9FF50B4067A125B6CB ) " & _
                                        ",( 90 ,N'FrmFactor_8' ,N'فاکتور خدمات' ,NULL ,N'item_FrmFactor_8' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,90 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9FE1A2615477415441 ) " & _
                                        ",( 91 ,N'ManageFactor' ,N'مدیریت فاکتور های سیستم' ,NULL ,N'item_ManageFactor' ,NULL ,4 ,18 ,1 ,1 ,1 ,N'fa' ,91 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEFF13BE268E5C85387BDF629C7C4FA50 ) " & _
                                        ",( 92 ,N'Mobile_ManageFactor' ,N'مدیریت فاکتور های بازاریاب' ,NULL ,N'item_Mobile_ManageFactor' ,NULL ,9 ,14 ,1 ,1 ,1 ,N'fa' ,2 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xE7F87EAEF025511F36456A8FC7DF4829F9F43A77B5922069 ) " & _
                                        ",( 93 ,N'FrmGetPay_0' ,N' دریافت از طرف حساب' ,NULL ,N'item_FrmGetPay_0' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,93 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654E08843BD328960DE ) " & _
                                        ",( 94 ,N'FrmGetPay_1' ,N'پرداخت به طرف حساب' ,NULL ,N'item_FrmGetPay_1' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,94 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654A502E5774D268BBE ) " & _
                                        ",( 95 ,N'FrmGetPay_2' ,N'طرف حساب به طرف حساب' ,NULL ,N'item_FrmGetPay_2' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,95 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F6016548ADF387DE77C6D70 ) " & _
                                        ",( 96 ,N'FrmGetPay_13' ,N' اصلاحیه طرف حساب' ,NULL ,N'item_FrmGetPay_13' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,96 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F60165438C3D14C785377BC ) " & _
                                        ",( 97 ,N'FrmGetPayMobile' ,N'دریافت موبایل' ,N'' ,N'item_FrmGetPayMobile' ,N'' ,4 ,19 ,1 ,1 ,1 ,N'fa' ,97 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654689ED61BF96868A701D3912EF442A2A6 ) " & _
                                        ",( 98 ,N'FrmGetPay_14' ,N'دریافت بر حسب خروجی' ,NULL ,N'item_FrmGetPay_14' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,98 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654359B01379C6DCA24 ) " & _
                                        ",( 99 ,N'FrmGetPay_15' ,N'دریافت تجمیعی' ,NULL ,N'item_FrmGetPay_15' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,99 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F6016547662E249E4B8DE92 ) " & _
                                        ",( 100 ,N'FrmGetPay_4' ,N'ثبت سند هزینه' ,NULL ,N'item_FrmGetPay_4' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,100 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654C00EDE42F39235DD ) " & _
                                        ",( 101 ,N'FrmGetPay_3' ,N'هزینه فاکتور خرید' ,NULL ,N'item_FrmGetPay_3' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,101 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F6016543AA362198FF87563 ) " & _
                                        ",( 102 ,N'FrmGetPay_5' ,N'ثبت سند درآمد' ,NULL ,N'item_FrmGetPay_5' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,102 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F60165447C607CA03D71825 ) " & _
                                        ",( 103 ,N'FrmGetPay_6' ,N'ثبت سند اموال' ,NULL ,N'item_FrmGetPay_6' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,103 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F6016549D09E8DE5C5A86CF ) " & _
                                        ",( 104 ,N'FrmGetPay_7' ,N'ثبت سند سرمایه' ,NULL ,N'item_FrmGetPay_7' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,104 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654169F033581637F2A ) " & _
                                        ",( 105 ,N'FrmGetPay_8' ,N' اضافات و کسورات صندوق' ,NULL ,N'item_FrmGetPay_8' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,105 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F60165429B1A5D509B0EA07 ) " & _
                                        ",( 106 ,N'FrmGetPay_9' ,N'صندوق به صندوق' ,NULL ,N'item_FrmGetPay_9' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,106 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F6016541F944740A4776E0F ) " & _
                                        ",( 107 ,N'FrmGetPay_10' ,N' اضافات و کسورات بانک' ,NULL ,N'item_FrmGetPay_10' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,107 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654AF5B7620E5874710 ) " & _
                                        ",( 108 ,N'FrmGetPay_11' ,N'" & ChrW(&HA0) & "بانک به بانک' ,NULL ,N'item_FrmGetPay_11' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,108 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F60165470AD7CD3B53C6745 ) " & _
                                        ",( 109 ,N'FrmGetPay_12' ,N' انتقالات بانک و صندوق' ,NULL ,N'item_FrmGetPay_12' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,109 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x13F9B1886F601654A45A3DF87BAD165B ) " & _
                                        ",( 110 ,N'Manage_Get_Pay_Chk' ,N'مدیریت چک' ,NULL ,N'item_Manage_Get_Pay_Chk' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,110 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E088EC70579792AFD1A9139E4476C314B8A54C8FE895625 ) " & _
                                        ",( 111 ,N'FrmPrintChk' ,N' چاپ برگ چک' ,NULL ,N'item_FrmPrintChk' ,NULL ,4 ,19 ,1 ,1 ,1 ,N'fa' ,111 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB97609D8EC11D2865A57EC37FA05C391 ) " & _
                                        ",( 112 ,N'FrmProfileKala' ,N' استعلام  نام کالا' ,NULL ,N'item_FrmProfileKala' ,NULL ,4 ,20 ,1 ,1 ,1 ,N'fa' ,112 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6EA0F7DC575F67FCB1BAB45087F6AD58 ) " & _
                                        ",( 113 ,N'FrmProfileKala_Barcode' ,N' استعلام با بارکد کالا' ,NULL ,N'item_FrmProfileKala_Barcode' ,NULL ,4 ,20 ,1 ,1 ,1 ,N'fa' ,113 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6EA0F7DC575F67FCD968858C7985F221CDDEAAB17646248B ) " & _
                                        ",( 114 ,N'FrmCustomerFinancialStatus' ,N'استعلام مشتری' ,N'' ,N'item_FrmCustomerFinancialStatus' ,N'' ,4 ,20 ,1 ,1 ,1 ,N'fa' ,114 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB10B539E64F0822B5B3F7323FCA4E204F2A51DE55DABED964ED3D29A0D4E7BE3 ) " & _
                                        ",( 115 ,N'FrmSerchFollowUpIdHavale' ,N' استعلام شماره پیگیری' ,NULL ,N'item_FrmSerchFollowUpIdHavale' ,NULL ,4 ,20 ,1 ,1 ,1 ,N'fa' ,115 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF4F780EE6258C5DA47D1646A438E66F9789CD90EA7D6224C809F6DB8E7E11021 ) " & _
                                        ",( 116 ,N'Frm_SarFasl' ,N'کدینگ حساب' ,NULL ,N'item_Frm_SarFasl' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,116 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x07898A7DD04D4C3856C0F357C00D86F3 ) " & _
                                        ",( 117 ,N'FrmChangeReference' ,N' کدینگ های پیش فرض' ,NULL ,N'item_FrmChangeReference' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,117 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x82E9EA9394EA4F6AA459D017FAC166C9228D82A13977DFDC ) " & _
                                        ",( 118 ,N'DefineUserNotRCode' ,N'کاربر و حساب های ممنوعه' ,NULL ,N'item_DefineUserNotRCode' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,118 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC5AA5A84DB619E6086F27BCF54939C9DA0E0FE77513306 ) " & _
                                        ",( 119 ,N'FrmComprehensiveMoein' ,N'گزارشات معین جامع' ,NULL ,N'item_FrmComprehensiveMoein' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,119 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x9AF9269ECDF0DB4CC475A9B51D60B7343F1DD1E2326914A7 ) " & _
                                        ",( 120 ,N'FrmMultiComperMoein' ,N'گزارشات معین تجمیعی' ,NULL ,N'item_FrmMultiComperMoein' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,120 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x2E976333328A4A978FA1DA095235B99BFD3A3DCC3F40DB91 ) " & _
                                        ",( 121 ,N'FrmPilotTaraz' ,N'تراز آزمایشی' ,NULL ,N'item_FrmPilotTaraz' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,121 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC941079C2D553AEA9D27B121D6B98E ) " & _
                                        ",( 122 ,N'FrmTraz_dobl' ,N' ترازنامه' ,NULL ,N'item_FrmTraz_dobl' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,122 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5C493300EA430B47AA889AF85C52F147 ) " & _
                                        ",( 123 ,N'FrmSodorPrimaryAndEnd' ,N'سند افتتاحیه/اختتامیه' ,NULL ,N'item_FrmSodorPrimaryAndEnd' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,123 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x30669323DB3ADB9AC7C8F3516118C70424493C9EB074EB1B ) " & _
                                        ",( 124 ,N'Frm_add_sanad' ,N'اسناد حسابداری ' ,N'' ,N'item_Frm_add_sanad' ,N'' ,4 ,21 ,1 ,1 ,1 ,N'fa' ,124 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA155B5B58940DCBCCCA942CE006F0CC3 ) " & _
                                        ",( 125 ,N'FrmManageMergeSanad' ,N' اسناد ادغامی' ,NULL ,N'item_FrmManageMergeSanad' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,125 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x78ADEBD1287DAF558366E3C5948AFA95A67C6746BA07F271 ) " & _
                                        ",( 126 ,N'FrmUpdateFe' ,N'بروز رسانی بها تمام شده' ,NULL ,N'item_FrmUpdateFe' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,126 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC5B0791C6D4BF714468FFA35F27A8454 ) " & _
                                        ",( 127 ,N'FrmConvertSanad' ,N'صدور اسناد زیر سیستم ' ,N'' ,N'item_FrmConvertSanad' ,N'' ,4 ,21 ,1 ,1 ,1 ,N'fa' ,127 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xFEB78191379B3F26231DFEC6254FC8866E6D83A6885FA558 ) " & _
                                        ",( 128 ,N'frmReviewAccount' ,N' مرور حساب' ,NULL ,N'item_frmReviewAccount' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,128 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xBC406FA0FF01222D2CE21F680C296C58C21C872917561CD3 ) " & _
                                        ",( 129 ,N'FrmNewDaftarKol' ,N'گزارش دفاتر' ,N'' ,N'item_FrmNewDaftarKol' ,N'' ,4 ,21 ,1 ,1 ,1 ,N'fa' ,129 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6C69993A62D7ECCEB243C1C09D9F03A007065B3B8303FF1C ) " & _
                                        ",( 130 ,N'FrmDaftarRozname' ,N'گزارش دفتر روزنامه' ,NULL ,N'item_FrmDaftarRozname' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,130 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5F3B0B523765BCEC7B0A114480958C3334FE34DE92517436 ) " & _
                                        ",( 131 ,N'FrmNewSodKhales' ,N'سود و زیان ناویژه' ,NULL ,N'item_FrmNewSodKhales' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,131 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xFF4856CF82683247DDA259404F4B92F458CDE2F4D8AD5D74 ) " & _
                                        ",( 132 ,N'FrmConvertpishSanadToTemp' ,N'تبدیل وضعیت  پیش نویس به موقت' ,NULL ,N'item_FrmConvertpishSanadToTemp' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,132 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xFEB78191379B3F26D6051F3E395AF11FAFBF4853B38148451873E4EF02B59ECC ) " & _
                                        ",( 133 ,N'FrmConvertTemSanadToPermanent' ,N' تبدیل وضعیت موقت به دائم' ,NULL ,N'item_FrmConvertTemSanadToPermanent' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,133 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xFEB78191379B3F26840CFA6A1C0C57371B98D4A0C477E7254421A00DCDFF0D84 ) " & _
                                        ",( 134 ,N'FrmSanadOrdering' ,N'مرتب سازی' ,NULL ,N'item_FrmSanadOrdering' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,134 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x394428805D98AB1E832423A3A777A875E45F00B0EFA422D3 ) " & _
                                        ",( 135 ,N'FrmFloatingCoding' ,N'حساب شناور' ,NULL ,N'item_FrmFloatingCoding' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,135 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6F59AD0997D4116F9CA2694EC29729F0E8F950CF986305EE ) " & _
                                        ",( 136 ,N'FrmMoeinRelSubSystem' ,N'" & ChrW(&HA0) & " انواع دریافت و پرداخت' ,NULL ,N'item_FrmMoeinRelSubSystem' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,136 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD960EA662DCD02B62D29916FD713265F165E22A69E090C8A ) " & _
                                        ",( 137 ,N'FrmFloatingGroup' ,N'گروه های شناور' ,NULL ,N'item_FrmFloatingGroup' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,137 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6F59AD0997D4116F9CC18BE84B0DD623A0422BF12FEA5371 ) " & _
                                        ",( 138 ,N'FrmTransferSanadToTaxPeriod' ,N' انتقال به دوره مالیاتی ' ,NULL ,N'item_FrmTransferSanadToTaxPeriod' ,NULL ,4 ,21 ,1 ,1 ,1 ,N'fa' ,138 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF7AF611B10A504450259CC2F074D6B3DC0C7268CFEF571AA27A575233984712A ) " & _
                                        ",( 139 ,N'Moein_People' ,N'معین طرف حساب' ,NULL ,N'item_Moein_People' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,139 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x74C15FE905839F2D789DC09C5ADCA68E ) " & _
                                        ",( 140 ,N'Moein_KalaPeople' ,N'معین مالی کالایی' ,NULL ,N'item_Moein_KalaPeople' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,140 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x4C8B0488207CE0FF125DBB7DA3299976DB9DF37C5C1BED75 ) " & _
                                        ",( 141 ,N'Moein_BOX' ,N'معین صندوق' ,NULL ,N'item_Moein_BOX' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,141 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x514C58E2E1FF87CAE3FB7D04D6456452 ) " & _
                                        ",( 142 ,N'FrmMojodyBox' ,N'موجودی صندوق' ,NULL ,N'item_FrmMojodyBox' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,142 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7B502ADB3B823092DC ) " & _
                                        ",( 143 ,N'Moein_Bank' ,N' معین بانک' ,NULL ,N'item_Moein_Bank' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,143 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x514C58E2E1FF87CAE9A91AF7D7C2166D ) " & _
                                        ",( 144 ,N'FrmMojodyBank' ,N'موجودی بانک' ,NULL ,N'item_FrmMojodyBank' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,144 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7BF0F6C1770B3CA67E ) " & _
                                        ",( 145 ,N'FrmDaftarKol' ,N'دفتر کل' ,NULL ,N'item_FrmDaftarKol' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,145 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5F3B0B523765BCEC2BE7235D3EC2BE57 ) " & _
                                        ",( 146 ,N'FrmRisk' ,N'درصد ریسک' ,NULL ,N'item_FrmRisk' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,146 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x47198813BE1448953CF7D10FDB75F7E9 ) " & _
                                        ",( 147 ,N'FrmDaftarDay' ,N'دفتر روزانه' ,N'' ,N'item_FrmDaftarDay' ,N'' ,6 ,6 ,1 ,1 ,1 ,N'fa' ,147 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5F3B0B523765BCEC7062AAD411140E41 ) " & _
                                        ",( 148 ,N'FrmReport_Charge' ,N'گزارش هزینه' ,NULL ,N'item_FrmReport_Charge' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,148 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E6943B5E04AC219CA642EF401D40245E6F7 ) " & _
                                        ",( 149 ,N'FrmReport_Daramad' ,N'گزارش درآمد' ,NULL ,N'item_FrmReport_Daramad' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,149 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E6995D57EE4D39E74AF100C92B87DCA649F ) " & _
                                        ",( 150 ,N'FrmReport_Amval' ,N'گزارش اموال' ,NULL ,N'item_FrmReport_Amval' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,150 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69E170291155DF2F4B48AAE2D9D89272A0 ) " & _
                                        ",( 151 ,N'FrmReport_Sarmaeh' ,N'گزارش سرمایه' ,NULL ,N'item_FrmReport_Sarmaeh' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,151 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69EFB25AE99FF039847E5F0F2CE968E07C ) " & _
                                        ",( 152 ,N'FrmDarsadSarmaye' ,N' سود سرمایه گذاران' ,NULL ,N'item_FrmDarsadSarmaye' ,NULL ,6 ,6 ,1 ,1 ,1 ,N'fa' ,152 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB4A08826945168E768B0964ACCE2A75C902C45CD58D4475B ) " & _
                                        ",( 153 ,N'FrmFactor_9' ,N'صدور رسید تامین' ,NULL ,N'item_FrmFactor_9' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,153 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0E9BF89113C2DD9F353DF4F5CC9F6C93 ) " & _
                                        ",( 154 ,N'ManageResidTamin' ,N'مدیریت رسید تامین' ,NULL ,N'item_ManageResidTamin' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,154 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x228B153E4F00F42F8B4F83979F96561B934FDF8E28981803 ) " & _
                                        ",( 155 ,N'FrmAnbarHandling' ,N'انبار گردانی' ,N'' ,N'item_FrmAnbarHandling' ,N'' ,5 ,30 ,1 ,1 ,1 ,N'fa' ,155 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAA0298D2FF05FB495636495B4F6B5181FB085A5E9064DC34 ) " & _
                                        ",( 156 ,N'Kardex_Anbar' ,N'کاردکس انبار' ,N'' ,N'item_Kardex_Anbar' ,N'' ,5 ,30 ,1 ,1 ,1 ,N'fa' ,156 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x47787E87B0D41CDE4AECED4C1258682E ) " & _
                                        ",( 157 ,N'FrmMojodyAnbar' ,N'موجودی انبار' ,NULL ,N'item_FrmMojodyAnbar' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,157 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7BB86988A5392DACF6 ) " & _
                                        ",( 158 ,N'FrmMojodyMoneyAnbar' ,N'موجودی ریالی انبار' ,NULL ,N'item_FrmMojodyMoneyAnbar' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,158 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7B7E30DE10B74FF8114B3BAAFE7C52AD15 ) " & _
                                        ",( 159 ,N'FrmStockQuota' ,N'سهمیه بندی انبار' ,NULL ,N'item_FrmStockQuota' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,159 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xF9A4458C07526574FCCAC4103F7A8EA2 ) " & _
                                        ",( 160 ,N'ReportBuy' ,N'گزارشات خرید کالا' ,NULL ,N'item_ReportBuy' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,160 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB7B5E8D802E9006CEDE1D02A33061841 ) " & _
                                        ",( 161 ,N'ReportBuyKhales' ,N'گزارشات خرید خالص' ,NULL ,N'item_ReportBuyKhales' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,161 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB7B5E8D802E9006C3C4B600152280A4BD72917D974E18F33 ) " & _
                                        ",( 162 ,N'ReportBackBuy' ,N'گزارشات برگشت از خرید' ,NULL ,N'item_ReportBackBuy' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,162 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB7B5E8D802E9006CD2FE3F3D97C5F6B8 ) " & _
                                        ",( 163 ,N'ReportSell' ,N'گزارشات فروش کالا' ,NULL ,N'item_ReportSell' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,163 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA53F676196FDE1370AF2472E560432BC ) " & _
                                        ",( 164 ,N'FrmReportPreSell' ,N'گزارش پیش فاکتور کالا' ,NULL ,N'item_FrmReportPreSell' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,164 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E698137A3B46135EBB39F2D6368FBCCC89F ) " & _
                                        ",( 165 ,N'ReportSumSell' ,N'جمع فروش' ,NULL ,N'item_ReportSumSell' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,165 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA53F676196FDE1372523EC494C8BE5A9 ) " & _
                                        ",( 166 ,N'ReportBackSell' ,N'گزارش برگشت از فروش' ,NULL ,N'item_ReportBackSell' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,166 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB7B5E8D802E9006CB4E8DF04D298404F ) " & _
                                        ",( 167 ,N'ReportDamage' ,N'گزارشات ضایعات' ,NULL ,N'item_ReportDamage' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,167 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x60B24E37ADD9F9BF410F8E37FD5548E6 ) " & _
                                        ",( 168 ,N'ReportService' ,N'گزارشات خدمات' ,NULL ,N'item_ReportService' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,168 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA53F676196FDE137607459047A0B2724 ) " & _
                                        ",( 169 ,N'Kardex_Kala' ,N' کاردکس کالا' ,NULL ,N'item_Kardex_Kala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,169 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x47787E87B0D41CDEC9F5D5F5BFB45006 ) " & _
                                        ",( 170 ,N'FrmMojodyKala' ,N'موجودی کالا' ,NULL ,N'item_FrmMojodyKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,170 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7B8032C852E6DEA1ED ) " & _
                                        ",( 171 ,N'FrmMojodyMoneyKala' ,N'موجودی ریالی کالا' ,NULL ,N'item_FrmMojodyMoneyKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,171 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA64CE44E94743B7B099E6EE37789A3FAF00B0685492D0550 ) " & _
                                        ",( 172 ,N'FrmLowMojodyKala' ,N'گزارش حداقل نقطه سفارش' ,NULL ,N'item_FrmLowMojodyKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,172 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x05CECCDC194DEB91CDA4F84B63865058246A060792B003D4 ) " & _
                                        ",( 173 ,N'FrmHightMojodyKala' ,N'گزارش حداکثر نقطه سفارش' ,NULL ,N'item_FrmHightMojodyKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,173 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8A03C541D1ED9C5C6375A22997B4D1029485638FA151E4AC ) " & _
                                        ",( 174 ,N'FrmBalanceKala' ,N'گزارش تردد کالا' ,NULL ,N'item_FrmBalanceKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,174 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x84A9436BF1C0A3C99EAA30B957B387CB ) " & _
                                        ",( 175 ,N'Frm_Pishbini_Foroush' ,N'گزارش پیش بینی فروش و سفارش خرید' ,NULL ,N'item_Frm_Pishbini_Foroush' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,175 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB75E93B4658CC036FA18FA3491E52676C8C552B9A52A79A5 ) " & _
                                        ",( 176 ,N'FrmGardeshKala' ,N' گزارش گردش کالا' ,NULL ,N'item_FrmGardeshKala' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,176 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x3992802D4CFBAFECEB122FEC4D5161C0 ) " & _
                                        ",( 177 ,N'FrmReportExpair' ,N'گزارش انقضا کالا ' ,N'' ,N'item_FrmReportExpair' ,N'' ,5 ,31 ,1 ,1 ,1 ,N'fa' ,177 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69820023FFE72ED3C34644472D83E7484B ) " & _
                                        ",( 178 ,N'FrmFroshKhales' ,N'" & ChrW(&HA0) & "گزارش فروش خالص' ,NULL ,N'item_FrmFroshKhales' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,178 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5FF43D34F19A33E28EB9AFCF744D43C6 ) " & _
                                        ",( 179 ,N'ReportSell2' ,N' گزارش فروش ناخالص' ,NULL ,N'item_ReportSell2' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,179 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA53F676196FDE137774ECEB24EF20C82 ) " & _
                                        ",( 180 ,N'ReportCompareSell' ,N'مقایسه فروش' ,NULL ,N'item_ReportCompareSell' ,NULL ,5 ,31 ,1 ,1 ,1 ,N'fa' ,180 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x77C1C0B60A4FDB0EE0D91D4690EB56099AB56BF66063FC31 ) " & _
                                        ",( 181 ,N'FrmTranslateProduction' ,N'حواله انبار تولید' ,NULL ,N'item_FrmTranslateProduction' ,NULL ,11 ,46 ,1 ,1 ,1 ,N'fa' ,181 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF7AF611B10A50445B0C9A210FEA345F09E764858B7D9885D ) " & _
                                        ",( 182 ,N'ManageFormulSakht2' ,N'فرمول ساخت' ,N'' ,N'item_ManageFormulSakht2' ,N'' ,11 ,46 ,1 ,1 ,1 ,N'fa' ,182 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEFF13BE268E5C853CF820BDC681BC9FD9D119021AEA90763 ) " & _
                                        ",( 183 ,N'FrmAnbarToAnbar' ,N'انتقالات انبار 1' ,N'' ,N'item_FrmAnbarToAnbar' ,N'' ,5 ,32 ,1 ,1 ,1 ,N'fa' ,183 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAA0298D2FF05FB494B766A83E2874ACCCEF3021432B4B7A1 ) " & _
                                        ",( 184 ,N'FrmAnbar2AnbarTwo' ,N' انتقالات انبار2' ,NULL ,N'item_FrmAnbar2AnbarTwo' ,NULL ,5 ,32 ,1 ,1 ,1 ,N'fa' ,184 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAA0298D2FF05FB49D6A992FF265BDC6B48593F49379452B0 ) " & _
                                        ",( 185 ,N'Report_Kala_BarCode' ,N'تولید بارکد' ,NULL ,N'item_Report_Kala_BarCode' ,NULL ,5 ,32 ,1 ,1 ,1 ,N'fa' ,185 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x02F6AE1E8848147B3A48C39A175A4F61061016021355AC03 ) " & _
                                        ",( 186 ,N'FrmReportGetChk' ,N'گزارش اسناد دریافتی' ,NULL ,N'item_FrmReportGetChk' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,186 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E693E96A4DA402CD9F3B9A6019953909123 ) " & _
                                        ",( 187 ,N'FrmReportPayChk' ,N' گزارش اسناد پرداختی' ,NULL ,N'item_FrmReportPayChk' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,187 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E693E07804884D73B0238A6D746A2A3FD71 ) " & _
                                        ",( 188 ,N'FrmReportBratChk' ,N'گزارش اسناد براتی' ,NULL ,N'item_FrmReportBratChk' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,188 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69CC29EC51F55B1DB47311CF5FB457FEAA ) " & _
                                        ",( 189 ,N'FrmInfoStateMoney' ,N' اطلاع رسانی مالی' ,NULL ,N'item_FrmInfoStateMoney' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,189 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x037F5511CB3F809746C313D736D5EAFB7576B0D318B65B32 ) " & _
                                        ",( 190 ,N'FrmReportDebt' ,N'گزارش بدهی ها' ,NULL ,N'item_FrmReportDebt' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,190 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69519413EAC2DB0C63 ) " & _
                                        ",( 191 ,N'FrmPathChk' ,N' سابقه چک' ,NULL ,N'item_FrmPathChk' ,NULL ,7 ,33 ,1 ,1 ,1 ,N'fa' ,191 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7CC3E1C55017BF501E18CA9EF4D29D04 ) " & _
                                        ",( 192 ,N'SodFactor' ,N'سود فاکتور' ,NULL ,N'item_SodFactor' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,192 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x51D5FE874C777FE29D206C9707E0E057 ) " & _
                                        ",( 193 ,N'AllKalaSod' ,N'سود کالا' ,NULL ,N'item_AllKalaSod' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,193 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7E512631137D3265FFC5715128A834BC ) " & _
                                        ",( 194 ,N'SodFactor2' ,N' سود طرف حساب' ,NULL ,N'item_SodFactor2' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,194 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x51D5FE874C777FE2036386DEEA071E34 ) " & _
                                        ",( 195 ,N'ReportsodKha' ,N'سود و زیان خالص' ,NULL ,N'item_ReportsodKha' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,195 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xDB735FD4ECFF5946F1A1A70704F8520E ) " & _
                                        ",( 196 ,N'FrmSodNKhales' ,N' سود و زیان ناخالص' ,NULL ,N'item_FrmSodNKhales' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,196 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x3B7C0284B94C9933D4EE7805A5301B6A ) " & _
                                        ",( 197 ,N'FrmDiscount' ,N'تخفیفات' ,NULL ,N'item_FrmDiscount' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,197 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8C87E31A2103F6C49690C23FD2E2F025 ) " & _
                                        ",( 198 ,N'FrmKalaDiscount' ,N' تخفیفات کالا' ,NULL ,N'item_FrmKalaDiscount' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,198 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAEC48EC14075C3A540C7D25B226BF4D0CE93DF41988C578B ) " & _
                                        ",( 199 ,N'TrazTwo' ,N'ترازنامهT' ,N'' ,N'item_TrazTwo' ,N'' ,7 ,34 ,1 ,1 ,1 ,N'fa' ,199 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x1AE8BF3C9A170974BAE324464884A9DF ) " & _
                                        ",( 200 ,N'Traz2Column' ,N'ترازنامه دو ستونی' ,NULL ,N'item_Traz2Column' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,200 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x618CD377EB62C3365A28E625A2431664 ) " & _
                                        ",( 201 ,N'Traz4Column' ,N'ترازنامه چهار ستونی' ,NULL ,N'item_Traz4Column' ,NULL ,7 ,34 ,1 ,1 ,1 ,N'fa' ,201 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0x16BB2674388EAA15B5E8C8A220F4529F ) " & _
                                        ",( 202 ,N'FrmReportFroshUser' ,N' فروش کاربر' ,NULL ,N'item_FrmReportFroshUser' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,202 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E690819725299ABEE9C38EDD72D4D7707C4 ) " & _
                                        ",( 203 ,N'ReportFroshAllUser' ,N'جمع فروش کاربر' ,NULL ,N'item_ReportFroshAllUser' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,203 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAF1457C9D609FD353E55940F8EA4218BCCBAEBDDFF2260F3 ) " & _
                                        ",( 204 ,N'ReportFroshStateUser' ,N'عملکرد کاربر' ,NULL ,N'item_ReportFroshStateUser' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,204 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAF1457C9D609FD355DAED7289563ACFC83B77FE9E4FF1BF8 ) " & _
                                        ",( 205 ,N'FrmReportFroshVisitor' ,N' فروش ویزیتور' ,NULL ,N'item_FrmReportFroshVisitor' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,205 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69880E0D354D800BC66E11878D10DB2821 ) " & _
                                        ",( 206 ,N'ReportFroshAllVisitor' ,N'جمع فروش ویزیتور' ,NULL ,N'item_ReportFroshAllVisitor' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,206 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAF1457C9D609FD3514FF303B80078EF5939D14C9297DCEE7 ) " & _
                                        ",( 207 ,N'ReportStateAllVisitor' ,N' عملکرد ویزیتور' ,NULL ,N'item_ReportStateAllVisitor' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,207 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA53F676196FDE137788781FF267C9A29FE5DABE3957C795B ) " & _
                                        ",( 208 ,N'FrmGoalPorsant' ,N'پورسانت ویزیتور' ,NULL ,N'item_FrmGoalPorsant' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,208 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x3576AD09569843C2C4C081041755CADA ) " & _
                                        ",( 209 ,N'FrmReportReciver' ,N'عملکرد موزع' ,NULL ,N'item_FrmReportReciver' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,209 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69200162B041A0A709CC176D9D684E040D ) " & _
                                        ",( 210 ,N'FrmNoSellCycle' ,N'عملکرد روزانه سیکل' ,NULL ,N'item_FrmNoSellCycle' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,210 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x77D965B26EE35F6896662AADD65317CD ) " & _
                                        ",( 211 ,N'FrmGoalVisitor' ,N' فروش هدف' ,NULL ,N'item_FrmGoalVisitor' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,211 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x3576AD09569843C2EF90482EA02804FB ) " & _
                                        ",( 212 ,N'FrmPathPeople' ,N'مسیر مشتریان' ,NULL ,N'item_FrmPathPeople' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,212 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7CC3E1C55017BF50627C599B0F23B414 ) " & _
                                        ",( 213 ,N'FrmManageFrosh' ,N' مدیریت بازار' ,NULL ,N'item_FrmManageFrosh' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,213 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x78ADEBD1287DAF55121DBF58BC7A5E4A ) " & _
                                        ",( 214 ,N'FrmPosheshM' ,N'پوشش مشتری' ,NULL ,N'item_FrmPosheshM' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,214 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xDC547A3F76A6633DB92A6258229CABFB ) " & _
                                        ",( 215 ,N'FrmReportHybrid' ,N'گزارش هیبریدی' ,NULL ,N'item_FrmReportHybrid' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,215 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69B2F42A10041F3AB342B6136C09ACFC73 ) " & _
                                        ",( 216 ,N'FrmReport_LinePorsant' ,N'پورسانت ردیفی کالا' ,NULL ,N'item_FrmReport_LinePorsant' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,216 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E695A2C15B2BF506DCE1E4439F57785FFA7 ) " & _
                                        ",( 217 ,N'FrmPriceDifference' ,N' اختلاف قیمت' ,NULL ,N'item_FrmPriceDifference' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,217 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x33A79D490CBFCD4B3A70ABB4B27C4E37CFACD6A0F1E01655 ) " & _
                                        ",( 218 ,N'FrmReportVisitorSharekala' ,N'فروش سهمیه بندی' ,NULL ,N'item_FrmReportVisitorSharekala' ,NULL ,8 ,35 ,1 ,1 ,1 ,N'fa' ,218 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E6999939705B8B1C4DFC3875E9D4F2B78F486823FDA2A26C5BC ) " & _
                                        ",( 219 ,N'FrmExitFactor' ,N'خروجی فاکتور' ,NULL ,N'item_FrmExitFactor' ,NULL ,5 ,30 ,1 ,1 ,1 ,N'fa' ,219 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xCE7AC6724590752558BA12A8A95E6371 ) " & _
                                        ",( 220 ,N'FrmControMali' ,N'تیم پخش' ,NULL ,N'item_FrmControMali' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,220 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x805909F931B17C840DA504FDAF1BC369 ) " & _
                                        ",( 221 ,N'FrmSumKalaFactor' ,N'جمع کالای فاکتور' ,NULL ,N'item_FrmSumKalaFactor' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,221 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF6964E3ECA1AABBAF000BA066DDAD46FD44A821EA54FFA8E ) " & _
                                        ",( 222 ,N'FrmDelayFactor_1' ,N'" & ChrW(&HA0) & "پیگیری وعده' ,NULL ,N'item_FrmDelayFactor_1' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,222 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7954EBFCD2FC48D57655F99E9BF7F31B9DCD73676AEF1271 ) " & _
                                        ",( 223 ,N'FrmTraceRate' ,N'وعده تسویه کالا' ,NULL ,N'item_FrmTraceRate' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,223 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF16A6EB2EDBE60ED70E194738A654090 ) " & _
                                        ",( 224 ,N'FrmLastSell' ,N'پیگیری فروش' ,NULL ,N'item_FrmLastSell' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,224 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x3AD6353F0BE8B5ED17C2C7BEE676AFE7 ) " & _
                                        ",( 225 ,N'FrmReportInfoExit' ,N'پیگیری خروجی' ,NULL ,N'item_FrmReportInfoExit' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,225 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E6935D6EB23A812FDF7EDEE325AC1E121F6 ) " & _
                                        ",( 226 ,N'FrmDelayPeople' ,N' تاخیر مشتری' ,NULL ,N'item_FrmDelayPeople' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,226 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7954EBFCD2FC48D533FA6BDA18EDF3DC ) " & _
                                        ",( 227 ,N'FrmListCostKala' ,N' تابلوی قیمت' ,NULL ,N'item_FrmListCostKala' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,227 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD625739C693E58022CCD0020BF54F941070DAFC9FA726BC2 ) " & _
                                        ",( 228 ,N'FrmListFactor' ,N'روند ویزیت' ,NULL ,N'item_FrmListFactor' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,228 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD625739C693E58029C69F842BD06EDB3 ) " & _
                                        ",( 229 ,N'FrmHotSaleTurnover' ,N'عملکرد پخش گرم' ,NULL ,N'item_FrmHotSaleTurnover' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,229 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x03DEBFA7E3E0CD043E262A838E7F311F3BA137CEE564DC3D ) " & _
                                        ",( 230 ,N'FrmCashCollector' ,N'گزارش تحصیل دار' ,NULL ,N'item_FrmCashCollector' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,230 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x97D590DD7CC958A558AEE21E3F30DCB7453AD089BE4E02CA ) " & _
                                        ",( 231 ,N'FrmMobileExitFactor' ,N'مدیریت توزیع' ,NULL ,N'item_FrmMobileExitFactor' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,231 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB4778A7D78DAD0E0D9D89A0627E2B1D10BFF64BF8D7F8660 ) " & _
                                        ",( 232 ,N'FrmRasChk' ,N' راس گیری چک' ,NULL ,N'item_FrmRasChk' ,NULL ,10 ,36 ,1 ,1 ,1 ,N'fa' ,232 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xCDB604A9F2AFAED8ECC8A332D7197025 ) " & _
                                        ",( 233 ,N'FrmChartFroshOstan' ,N'نمودار فروش بر حسب استان' ,NULL ,N'item_FrmChartFroshOstan' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,233 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006A1050CC2F5552C513F6BEE8939D0051B2 ) " & _
                                        ",( 234 ,N'FrmChartFroshCity' ,N'نمودار فروش بر حسب شهرستان' ,NULL ,N'item_FrmChartFroshCity' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,234 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006A3043D59006565F8E8F6876C681DCD8CA ) " & _
                                        ",( 235 ,N'FrmChartFroshPart' ,N'نمودار فروش بر حسب مسیر' ,NULL ,N'item_FrmChartFroshPart' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,235 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006AD58007ED8AF862C48656BF7FF18C482B ) " & _
                                        ",( 236 ,N'FrmChartGetChk' ,N'نمودار چک اسناد دریافتی' ,NULL ,N'item_FrmChartGetChk' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,236 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006A755BF1D86F8196F7 ) " & _
                                        ",( 237 ,N'FrmChartPayChk' ,N' نمودار چک اسناد پرداختی' ,NULL ,N'item_FrmChartPayChk' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,237 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006AD245D587D5495595 ) " & _
                                        ",( 238 ,N'FrmChart_Charge' ,N'نمودار هزینه' ,NULL ,N'item_FrmChart_Charge' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,238 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006A0A2B67485B606C92A6E08E6230B9222C ) " & _
                                        ",( 239 ,N'FrmChart_Daramad' ,N' نمودار درآمد' ,NULL ,N'item_FrmChart_Daramad' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,239 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006AFA8CE72A5D61CCA0E17A4B57695E42EB ) " & _
                                        ",( 240 ,N'FrmChart_Amval' ,N' نمودار اموال' ,NULL ,N'item_FrmChart_Amval' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,240 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006A08E119AD621D4391 ) " & _
                                        ",( 241 ,N'FrmChart_Sarmayeh' ,N' نمودار سرمایه' ,NULL ,N'item_FrmChart_Sarmayeh' ,NULL ,10 ,37 ,1 ,1 ,1 ,N'fa' ,241 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B8ACF2B1342006AB2D034CCC24275FA126DF33534447C68 ) " & _
                                        ",( 242 ,N'FrmAppUpdate' ,N' بروزرسانی اپلیکیشن ها' ,N'' ,N'item_FrmAppUpdate' ,N'' ,9 ,13 ,1 ,1 ,1 ,N'fa' ,242 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xB406F0FFD0B8C9C764BF732EFD92760C ) " & _
                                        ",( 243 ,N'FrmAppNotificatSetting' ,N' ارسال نوتیفیکیشن' ,N'' ,N'item_FrmAppNotificatSetting' ,N'' ,9 ,13 ,1 ,1 ,1 ,N'fa' ,243 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0x42A242B5871ABF2300863991D67ED68354A36553494A6FBB ) " & _
                                        ",( 244 ,N'Frm_Mobile_Imei' ,N'تعریف دستگاه موبایل' ,NULL ,N'item_Frm_Mobile_Imei' ,NULL ,9 ,14 ,1 ,1 ,1 ,N'fa' ,1 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6836B9427A96219C3089EBCFEF2979402C2B066FB471D534 ) " & _
                                        ",( 245 ,N'FrmPollSetting' ,N'تعریف نظرسنجی' ,NULL ,N'item_FrmPollSetting' ,NULL ,9 ,14 ,1 ,1 ,1 ,N'fa' ,6 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x251A1BF4D9726672B7891263B91F892C ) " & _
                                        ",( 246 ,N'FrmWebSetting' ,N'تنظیمات سفارشگیر ورژن 3' ,N'' ,N'item_FrmWebSetting' ,N'' ,9 ,15 ,1 ,1 ,1 ,N'fa' ,1 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0DA3ADA191A3C7AD8B2A133076D47188 ) " & _
                                        ",( 247 ,N'frmkalaComment' ,N'مدیریت کامنت ها' ,NULL ,N'item_frmkalaComment' ,NULL ,9 ,15 ,1 ,1 ,1 ,N'fa' ,7 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x0F1098758A27523D07DE81BFAE5AD3F2 ) " & _
                                        ",( 248 ,N'FrmControlCount' ,N'مدیریت کنترل موجودی' ,NULL ,N'item_FrmControlCount' ,NULL ,9 ,15 ,1 ,1 ,1 ,N'fa' ,4 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0x805909F931B17C8454F55E0878837A7C2E4CC4D7BA1AD8B9 ) " & _
                                        ",( 249 ,N'FrmShippingMethod' ,N' تعریف روش های ارسال' ,NULL ,N'item_FrmShippingMethod' ,NULL ,9 ,15 ,1 ,1 ,1 ,N'fa' ,5 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x266202FCC7FE69CB2C42E77CA34E7144B02C085C80062AED ) " & _
                                        ",( 250 ,N'FrmCustomerFestival' ,N'جشنواره مشتریان' ,NULL ,N'item_FrmCustomerFestival' ,NULL ,9 ,15 ,1 ,1 ,1 ,N'fa' ,6 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB10B539E64F0822B2962C885A8C28239808593DF1F179379 ) " & _
                                        ",( 251 ,N'frmDefineRoleUser' ,N'تعریف نقش ' ,N'' ,N'item_frmDefineRoleUser' ,N'' ,9 ,16 ,1 ,1 ,1 ,N'fa' ,251 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x601664A431681D6B0AD1E37ED5BA64091BDA410BE5F1E1DE ) " & _
                                        ",( 252 ,N'FrmAnbarLevel' ,N'تعریف سطوح انبار' ,NULL ,N'item_FrmAnbarLevel' ,NULL ,9 ,16 ,1 ,1 ,1 ,N'fa' ,252 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xAA0298D2FF05FB498079192D395B95AE ) " & _
                                        ",( 253 ,N'frmUserRrole' ,N'رابطه کاربر و نقش' ,NULL ,N'item_frmUserRrole' ,NULL ,9 ,16 ,1 ,1 ,1 ,N'fa' ,253 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x162DB8993F6757130EE9D2C7E3CC0E0B ) " & _
                                        ",( 254 ,N'FrmDefineUserRVisitor' ,N'رابطه کابر و ویزیتور' ,N'' ,N'item_FrmDefineUserRVisitor' ,N'' ,9 ,17 ,1 ,1 ,1 ,N'fa' ,254 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438260BC1BDA6C5AE372F3A4B395C7DCC26 ) " & _
                                        ",( 255 ,N'ActiveSMS' ,N'دستگاه جی اس ام' ,NULL ,N'item_ActiveSMS' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,255 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6B2ADB8DB8DCAC291565A8FD808DDD7D ) " & _
                                        ",( 256 ,N'FrmMeliPayamak' ,N'تنظیمات پنل زرین' ,NULL ,N'item_FrmMeliPayamak' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,256 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x92D1D7D4A71E8639AAB4AEE696EC4A5A ) " & _
                                        ",( 257 ,N'FrmMeliPayamakSetSMSText' ,N'وب سرویس خدماتی پنل زرین' ,NULL ,N'item_FrmMeliPayamakSetSMSText' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,258 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x92D1D7D4A71E8639CE0A91C1F6DE5CCC8A0604CDBFDB22712EBE6E1253BAAB06 ) " & _
                                        ",( 259 ,N'FrmKavenegar' ,N'پنل کاوه نگار' ,NULL ,N'item_FrmKavenegar' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,259 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF8EAB849C94CFEC4EBDDEC0F878FD4AF ) " & _
                                        ",( 260 ,N'FrmFarazSMS' ,N'تنظیمات پنل فراز sms' ,N'' ,N'item_FrmFarazSMS' ,N'' ,11 ,22 ,1 ,1 ,1 ,N'fa' ,260 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0xA8782EF65F63C4BB50275426C639D695 ) " & _
                                        ",( 261 ,N'FrmFarazSetSMSText' ,N'وب سرویس خدمات فراز sms' ,N'' ,N'item_FrmFarazSetSMSText' ,N'' ,11 ,22 ,1 ,1 ,1 ,N'fa' ,261 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA8782EF65F63C4BB727138FBA753131CFD7877359251ED7C ) " & _
                                        ",( 262 ,N'FrmManageSms' ,N'مدیریت پیام ها' ,NULL ,N'item_FrmManageSms' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,262 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x78ADEBD1287DAF55045B703C1DD366E7 ) " & _
                                        ",( 263 ,N'SendGlobalSMS' ,N' ارسال عمومی' ,NULL ,N'item_SendGlobalSMS' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,263 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8CB04B51480C4912CB3B26E00D59FE5D ) " & _
                                        ",( 264 ,N'SeneSMS' ,N' ارسال اختصاصی' ,NULL ,N'item_SeneSMS' ,NULL ,11 ,22 ,1 ,1 ,1 ,N'fa' ,264 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x7E85C7F634AFC8FFD817C893EC93BCCE ) " & _
                                        ",( 265 ,N'FrmNotificationCenter' ,N' اطلاعیه' ,NULL ,N'item_FrmNotificationCenter' ,NULL ,9 ,15 ,1 ,1 ,1 ,N'fa' ,8 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF26525CAF023EDC567CBC43489510AB685F9356918990A0A ) " & _
                                        ",( 266 ,N'SetSMSText' ,N'متن اختصاصی ' ,N'' ,N'item_SetSMSText' ,N'' ,11 ,22 ,1 ,1 ,1 ,N'fa' ,266 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x26EE94AA70E9FE55299C8D236D9A0A67 ) " & _
                                        ",( 267 ,N'FrmNotificationCenter' ,N' اطلاعیه' ,N'' ,N'item_FrmNotificationCenter' ,N'' ,11 ,22 ,1 ,1 ,1 ,N'fa' ,267 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF26525CAF023EDC567CBC43489510AB685F9356918990A0A ) " & _
                                        ",( 268 ,N'FrmStoreConfig' ,N'تنظیمات' ,NULL ,N'item_FrmStoreConfig' ,NULL ,9 ,23 ,1 ,1 ,1 ,N'fa' ,268 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x24E760CA588AFB11CB8CC3A37C9961F0 ) " & _
                                        ",( 269 ,N'FrmStoreAttribute' ,N'ویژگی ها' ,NULL ,N'item_FrmStoreAttribute' ,NULL ,9 ,23 ,1 ,1 ,1 ,N'fa' ,269 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x24E760CA588AFB1117FF845CC4A2D696DE8355D3EE536E7D ) " & _
                                        ",( 270 ,N'FrmStoreProducts' ,N'مدیریت فروشگاه' ,NULL ,N'item_FrmStoreProducts' ,NULL ,9 ,23 ,1 ,1 ,1 ,N'fa' ,270 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x24E760CA588AFB11C479AF345D77BC72D37EE9B852C44726 ) " & _
                                        ",( 271 ,N'FrmStoreOrder' ,N'سفارشات' ,NULL ,N'item_FrmStoreOrder' ,NULL ,9 ,23 ,1 ,1 ,1 ,N'fa' ,271 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x24E760CA588AFB11C64173E18C835834 ) " & _
                                        ",( 272 ,N'FrmTaxsystem' ,N' سامانه مودیان' ,NULL ,N'item_FrmTaxsystem' ,NULL ,11 ,24 ,1 ,1 ,1 ,N'fa' ,272 ,CAST(N'2023-12-24T12:12:55.173' AS DATETIME) ,0x0CF4AA3A1D292A76CF4F7C23AAC9E396 ) " & _
                                        ",( 273 ,N'FrmTTMSSetting' ,N'تنظیمات TTMS' ,NULL ,N'item_FrmTTMSSetting' ,NULL ,11 ,24 ,1 ,1 ,1 ,N'fa' ,273 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x94B079350116E3A18D00E915F15B5E27 ) " & _
                                        ",( 274 ,N'FrmTTMSExport' ,N' دریافت فایل خرید و فروش' ,NULL ,N'item_FrmTTMSExport' ,NULL ,11 ,24 ,1 ,1 ,1 ,N'fa' ,274 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x94B079350116E3A198BAE990C2924F57 ) " & _
                                        ",( 275 ,N'Frm_SettingTTAC' ,N'" & ChrW(&HA0) & "تنظیمات پایه شرکت' ,NULL ,N'item_Frm_SettingTTAC' ,NULL ,11 ,26 ,1 ,1 ,1 ,N'fa' ,275 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x25BE60B01AE863C2F77C7CD3CB8F2E1C10C643A4ACE1EAFE ) " & _
                                        ",( 276 ,N'Frm_DefinekalaTTAC' ,N' ثبت اطلاعات پایه کالا' ,NULL ,N'item_Frm_DefinekalaTTAC' ,NULL ,11 ,26 ,1 ,1 ,1 ,N'fa' ,276 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8AB05224166B42C7878FC330DCB981CE5C76A40F9B78993F ) " & _
                                        ",( 277 ,N'Frm_DefinePeopleTTAC' ,N'ثبت اطلاعات پایه مشتریان' ,NULL ,N'item_Frm_DefinePeopleTTAC' ,NULL ,11 ,26 ,1 ,1 ,1 ,N'fa' ,277 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x8AB05224166B42C73D0E38E1A96D4500CF3B77ADEAB2ED4D ) " & _
                                        ",( 278 ,N'FrmPrimaryKala_TTAC' ,N' ثبت موجودی اول دوره' ,NULL ,N'item_FrmPrimaryKala_TTAC' ,NULL ,11 ,26 ,1 ,1 ,1 ,N'fa' ,278 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xFCD080B88027D4CF86325C662F654A7CB159CE311E88AEFB ) " & _
                                        ",( 279 ,N'FrmExchangeTTAC' ,N' تبادل اطلاعات' ,NULL ,N'item_FrmExchangeTTAC' ,NULL ,11 ,26 ,1 ,1 ,1 ,N'fa' ,279 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEBC43F091C22774C7E3F7CFBC4C79AA17E70DF2D0387EDB6 ) " & _
                                        ",( 280 ,N'FrmAttributePeople' ,N'تعریف پروفایل مشتریان ' ,N'' ,N'item_FrmAttributePeople' ,N'' ,11 ,38 ,1 ,1 ,1 ,N'fa' ,280 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB98F4AE6E241FFAD4FE9206C08F19FEEECFEEF9DDBBF2D1B ) " & _
                                        ",( 281 ,N'FrmProfilePeople' ,N'پروفایل مشتریان' ,N'' ,N'item_FrmProfilePeople' ,N'' ,11 ,38 ,1 ,1 ,1 ,N'fa' ,281 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6EA0F7DC575F67FC734AC79D88F7F4FAD2B70B4C908F828E ) " & _
                                        ",( 282 ,N'FrmReportNewPeopleVisit' ,N'مشتریان جذب شده' ,NULL ,N'item_FrmReportNewPeopleVisit' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,282 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E695D1358ED1341F2780F9EE092DC1F8E9C3C6302BC3E319CCD ) " & _
                                        ",( 283 ,N'FrmReportVisitPeople' ,N'تاریخچه ویزیت' ,NULL ,N'item_FrmReportVisitPeople' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,283 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEEBC9A0636AB0E69346C7F06979AF34EB5A94A61692D1FE9 ) " & _
                                        ",( 284 ,N'Frm_NoSell_Reason' ,N'دلیل عدم فروش' ,NULL ,N'item_Frm_NoSell_Reason' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,284 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x28BADA298336DACB53F6471C2D85BC38B5C3749917D94C0E ) " & _
                                        ",( 285 ,N'Frm_MobileNoSell' ,N' عدم فروش ویزیتور' ,NULL ,N'item_Frm_MobileNoSell' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,285 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6836B9427A96219CF8A9EDC33D05B2936524A256BA6DAAC6 ) " & _
                                        ",( 286 ,N'FrmNotSell' ,N' گزارش عدم فروش' ,NULL ,N'item_FrmNotSell' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,286 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xA24545C383A35734217C69BF6B4768C0 ) " & _
                                        ",( 287 ,N'FrmPosheshM' ,N'پوشش مشتری' ,NULL ,N'item_FrmPosheshM' ,NULL ,11 ,38 ,1 ,1 ,1 ,N'fa' ,287 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xDC547A3F76A6633DB92A6258229CABFB ) " & _
                                        ",( 288 ,N'FrmSalaryFlow' ,N'ساختار حقوق و دستمزد' ,NULL ,N'item_FrmSalaryFlow' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,288 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF3F444C6551655E63B5042C90075E80B ) " & _
                                        ",( 289 ,N'FrmDefineSalaryParameter_1' ,N'عنوان حقوق' ,NULL ,N'item_FrmDefineSalaryParameter_1' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,289 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438831B109BFBBF63F74714978FE5FAC617EB8F72D02FC504A9 ) " & _
                                        ",( 290 ,N'FrmDefineSalaryParameter_2' ,N'گروه شغلی' ,NULL ,N'item_FrmDefineSalaryParameter_2' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,290 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438831B109BFBBF63F74714978FE5FAC6170AB000326061D9FF ) " & _
                                        ",( 291 ,N'FrmDefineSalaryParameter_3' ,N'گروه شغلی و عنوان حقوق' ,NULL ,N'item_FrmDefineSalaryParameter_3' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,291 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438831B109BFBBF63F74714978FE5FAC617810EE9AE9B783D1F ) " & _
                                        ",( 292 ,N'FrmDefineSalaryParameter_4' ,N'گروه شغلی و پرسنل' ,NULL ,N'item_FrmDefineSalaryParameter_4' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,292 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB8594892FAF04438831B109BFBBF63F74714978FE5FAC617C9C2101817897218 ) " & _
                                        ",( 293 ,N'FrmPaySalaries' ,N' ثبت حقوق و دستمزد' ,NULL ,N'item_FrmPaySalaries' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,293 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xDF8A24B4B18819AC7E7CE3EE1A571E5A ) " & _
                                        ",( 294 ,N'FrmSalaryManagement' ,N'مدیریت حقوق و دستمزد' ,NULL ,N'item_FrmSalaryManagement' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,294 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF3F444C6551655E6CEC486CAE7D1AE00D7990CB3E523B2D9 ) " & _
                                        ",( 295 ,N'SalaryChart' ,N'گزارشات نموداری' ,NULL ,N'item_SalaryChart' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,295 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xEA960482EE696CF91C8E41942F3117C8 ) " & _
                                        ",( 296 ,N'FrmBasicInformationTamin' ,N' اطلاعات پایه بیمه' ,NULL ,N'item_FrmBasicInformationTamin' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,296 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x31077EDCFCAC3CE0F55AFE8DAC12CE07BB41174D9D06087519AEA65464FF5A61 ) " & _
                                        ",( 297 ,N'FrmBimehManagement' ,N'بیمه تامین اجتماعی' ,NULL ,N'item_FrmBimehManagement' ,NULL ,11 ,39 ,1 ,1 ,1 ,N'fa' ,297 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x9F652DBDE460623E0E5D91F8EEAF9DF69C4D4350560F8775 ) " & _
                                        ",( 298 ,N'FrmDashboardUserR' ,N'رابطه کاربر و دوره مالی' ,NULL ,N'item_FrmDashboardUserR' ,NULL ,11 ,40 ,1 ,1 ,1 ,N'fa' ,298 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x6270544E1BBC129A8DDD903E6F002D9F4CB5C10DFE114137 ) " & _
                                        ",( 299 ,N'FrmInfoCompony' ,N'مشخصات شرکت' ,N'' ,N'item_FrmInfoCompony' ,N'' ,12 ,27 ,1 ,1 ,1 ,N'fa' ,299 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x037F5511CB3F809751A6C3406D939C4F ) " & _
                                        ",( 300 ,N'FrmBackUp' ,N' نسخه پشتیبان' ,NULL ,N'item_FrmBackUp' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,300 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x52D0038FD92D064C11DC4C99A8CC459D ) " & _
                                        ",( 301 ,N'RepairSanad' ,N'بازسازی اسناد' ,N'' ,N'item_RepairSanad' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,301 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC77D7E454D318D14CEF12F3B41A78905 ) " & _
                                        ",( 302 ,N'User_Access' ,N'حق دسترسی' ,N'' ,N'item_User_Access' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,302 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB473170C70A23E07BF2140D682943671 ) " & _
                                        ",( 303 ,N'FrmTraceUser' ,N'ردیابی کاربر' ,N'' ,N'item_FrmTraceUser' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,303 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF16A6EB2EDBE60ED54C96CD565487749 ) " & _
                                        ",( 304 ,N'FrmMessageCenter' ,N'مرکز پیام' ,NULL ,N'item_FrmMessageCenter' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,304 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x5276CCA00555C303F0AF0B560144C45C84EBB580498D790D ) " & _
                                        ",( 305 ,N'FrmSetting' ,N' تنظیمات عمومی' ,NULL ,N'item_FrmSetting' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,305 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x637D5165FD7691D405DCB1912546CD48 ) " & _
                                        ",( 306 ,N'FrmEndAccounting' ,N'بستن دوره مالی' ,N'' ,N'item_FrmEndAccounting' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,306 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xDAAEE9F662B552BA2A004FB0B56C7081849F84AB9C70395B ) " & _
                                        ",( 307 ,N'FrmTransferData' ,N' انتقال اطلاعات دوره مالی' ,N'' ,N'item_FrmTransferData' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,307 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xF7AF611B10A50445E533B1602FEE47FC6B2C65036FF0F304 ) " & _
                                        ",( 308 ,N'FrmSendBackUpSetting' ,N'ارسال نسخه پشتیبان' ,NULL ,N'item_FrmSendBackUpSetting' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,308 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xD7884B6AE716EC1D8910C441A8C386BE462E30A780144614 ) " & _
                                        ",( 309 ,N'FrmZarinPrivacy' ,N'قوانین و شرایط حریم خصوصی' ,NULL ,N'item_FrmZarinPrivacy' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,309 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC2CA2A35196A8613D27714E4EFEDB0928000AF292B7BAAFA ) " & _
                                        ",( 310 ,N'FrmSodBanki' ,N' محاسبه سود اقساط بانکی' ,N'' ,N'item_FrmSodBanki' ,N'' ,4 ,20 ,1 ,1 ,1 ,N'fa' ,310 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xCB1E29614830B002CC3C3B678E56F5CE ) " & _
                                        ",( 311 ,N'FrmRasChk' ,N' راس گیری چک' ,N'' ,N'item_FrmRasChk' ,N'' ,4 ,20 ,1 ,1 ,1 ,N'fa' ,311 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xCDB604A9F2AFAED8ECC8A332D7197025 ) " & _
                                        ",( 312 ,N'FrmBackGround' ,N'خصوصی سازی' ,NULL ,N'item_FrmBackGround' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,312 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0x52D0038FD92D064CC76DF16C764A6B26 ) " & _
                                        ",( 313 ,N'FrmLanguageSetting' ,N'تنظیم زبان محلی' ,NULL ,N'item_FrmLanguageSetting' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,313 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xB571ACD33BA92FA2CD0658B1F9463DB5CA4246EFE2A4E7A7 ) " & _
                                        ",( 314 ,N'FrmUpdateVersion' ,N' به روز رسانی سیستم' ,NULL ,N'item_FrmUpdateVersion' ,NULL ,12 ,27 ,1 ,1 ,1 ,N'fa' ,314 ,CAST(N'2022-12-24T12:12:55.173' AS DATETIME) ,0xC5B0791C6D4BF714982934FFDBAF285AF18F83B0D9872578 ) " & _
                                        ",( 315 ,N'DefineCity' ,N'مناطق' ,N'' ,N'item_DefineCity' ,N'استان، شهرستان، منطقه،مسیر' ,2 ,1 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-28T10:56:59.110' AS DATETIME) ,0x587079ECFB88C3EB947ED170C11257F1 ) " & _
                                        ",( 316 ,N'Frm_Mobile_Imei' ,N'تنظیمات دستگاه موبایل' ,N'' ,N'item_Frm_Mobile_Imei' ,N'موبایل' ,2 ,2 ,1 ,1 ,1 ,N'fa' ,316 ,CAST(N'2024-01-28T11:23:23.713' AS DATETIME) ,0x6836B9427A96219C3089EBCFEF2979402C2B066FB471D534 ) " & _
                                        ",( 317 ,N'DefineLottery' ,N'قرعه کشی' ,N'' ,N'item_DefineLottery' ,N'قرعه' ,2 ,4 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-28T12:21:00.380' AS DATETIME) ,0x0F6BC28EC9F6B594EE4891038049DADD ) " & _
                                        ",( 318 ,N'DefineUserRLevelAnbar' ,N'کاربر و سطوح انبار' ,N'' ,N'item_DefineUserRLevelAnbar' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-28T13:57:22.957' AS DATETIME) ,0xEBC5AA5A84DB619E8409B6A81DE859A9BE134C5FEEEC4FD7 ) " & _
                                        ",( 319 ,N'FrmPeoplePerority' ,N'اولویت ویزیت طرف حساب' ,N'' ,N'item_FrmPeoplePerority' ,N'' ,3 ,7 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-28T14:38:33.840' AS DATETIME) ,0xB11FF8DA6F2C1A653A99A3CDBE7CFE7B2981B57B8A5A031B ) " & _
                                        ",( 320 ,N'Frm_SanadHesabdary' ,N'لیست اسناد ' ,N'' ,N'item_Frm_SanadHesabdary' ,N'' ,4 ,21 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-29T13:44:22.153' AS DATETIME) ,0x74FBE5C86B830C4574668A0551F958BEF05DF600BF24BD2A ) " & _
                                        ",( 321 ,N'FrmSodPart' ,N'گزارش سود بچ کالا' ,N'' ,N'item_FrmSodPart' ,N'' ,7 ,34 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-29T17:42:22.967' AS DATETIME) ,0xD4187F9A9CB8B9D9EA6ED3F47E0F037A ) " & _
                                        ",( 322 ,N'FrmServiceDateReport' ,N'گزارش خدمات' ,N'' ,N'item_FrmServiceDateReport' ,N'' ,10 ,36 ,1 ,1 ,1 ,N'fa' ,NULL ,CAST(N'2024-01-29T18:30:04.823' AS DATETIME) ,0x52EEADCCD2CDE0E5379A175AA55747FA1E0CF48D667737FA ) " & _
                                        ",( 323 ,N'FrmWebSetting_4' ,N'تنظیمات سفارشگیر ورژن 4' ,N'' ,N'item_FrmWebSetting_4' ,N'' ,9 ,15 ,1 ,1 ,1 ,N'fa' ,2 ,CAST(N'2024-01-30T11:15:56.640' AS DATETIME) ,0x0DA3ADA191A3C7AD4E679DD9E1FCFA7F674A343A0DC71F28 ) " & _
                                        ",( 324 ,N'Mobile_ManageFactor_1' ,N'مدیریت فاکتورهای مشتریان' ,N'' ,N'item_Mobile_ManageFactor_1' ,N'' ,9 ,15 ,1 ,1 ,1 ,N'fa' ,3 ,CAST(N'2024-01-30T12:03:09.110' AS DATETIME) ,0xE7F87EAEF025511F36456A8FC7DF48292BA2A2A109716745 ) " & _
                                        ",( 325 ,N'FrmGetPayMobile' ,N'دریافت و پرداخت موبایل' ,N'' ,N'item_FrmGetPayMobile' ,N'' ,9 ,14 ,1 ,1 ,1 ,N'fa' ,3 ,CAST(N'2024-01-30T12:09:21.000' AS DATETIME) ,0x13F9B1886F601654689ED61BF96868A701D3912EF442A2A6 ) " & _
                                        ",( 326 ,N'ManageTranslatAnbar' ,N'انتقالات انبار ویزیتور' ,N'' ,N'item_ManageTranslatAnbar' ,N'' ,9 ,14 ,1 ,1 ,1 ,N'fa' ,4 ,CAST(N'2024-01-30T12:46:00.817' AS DATETIME) ,0x43BF8AE26E31579B2F0649E614437CF55118B758F254AF36 ) " & _
                                        ",( 327 ,N'FrmMobileAnbarHandling' ,N'انبارگردانی موبایل' ,N'' ,N'item_FrmMobileAnbarHandling' ,N'' ,9 ,14 ,1 ,1 ,1 ,N'fa' ,5 ,CAST(N'2024-01-30T12:50:15.730' AS DATETIME) ,0xB4778A7D78DAD0E094EFE5B459F15D99A491A0CB61F88B96 ) " & _
                                        ",( 328 ,N'FrmIncreaseCreditLimit' ,N'کد تخفیفی عبوری از اعتبار' ,N'' ,N'item_FrmIncreaseCreditLimit' ,N'' ,9 ,14 ,1 ,1 ,1 ,N'fa' ,7 ,CAST(N'2024-01-30T12:57:51.257' AS DATETIME) ,0x87E0D6C972E1B0DFA32FDA1F038E6060AEE4F38A56373E27 ) " & _
                                        ",( 329 ,N'Role_Access' ,N'حق دسترسی هلدینگ' ,N'' ,N'item_Role_Access' ,N'' ,12 ,28 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T13:54:54.127' AS DATETIME) ,0xEC062286E43C6D6F0966387C73CB37AB ) " & _
                                        ",( 330 ,N'FrmStoreCustomer' ,N'مشتریان فروشگاه' ,N'' ,N'item_FrmStoreCustomer' ,N'' ,9 ,23 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T15:59:54.980' AS DATETIME) ,0x24E760CA588AFB117016DCDF34B0212A358C060FDF3C8B03 ) " & _
                                        ",( 331 ,N'ZarinStoreMaker' ,N'فروشگاه ساز' ,N'' ,N'item_ZarinStoreMaker' ,N'' ,9 ,23 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:01:36.817' AS DATETIME) ,0xE377DE373F2A4185E099676AD320895E9422075669E0EFC2 ) " & _
                                        ",( 332 ,N'FrmDefineBatchLabel' ,N'سری ساخت' ,N'' ,N'item_FrmDefineBatchLabel' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:41:16.690' AS DATETIME) ,0xB8594892FAF04438272A2A9691E5EF2E28F387D2B00805EB ) " & _
                                        ",( 333 ,N'FrmSodPart' ,N'سود بچ' ,N'' ,N'item_FrmSodPart' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:43:48.000' AS DATETIME) ,0xD4187F9A9CB8B9D9EA6ED3F47E0F037A ) " & _
                                        ",( 334 ,N'Kardex_Kala_Exp' ,N'کاردکس کالا  تاریخ انقضا' ,N'' ,N'item_Kardex_Kala_Exp' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:44:16.867' AS DATETIME) ,0x47787E87B0D41CDE214644D596B8CB263E22AC9B26AB61C2 ) " & _
                                        ",( 335 ,N'FrmMojodyKala_Exp' ,N'موجودی کالا تاریخ انقضا' ,N'' ,N'item_FrmMojodyKala_Exp' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:46:49.687' AS DATETIME) ,0xA64CE44E94743B7B51A0150EA0225395FDF9BB6CB980EE08 ) " & _
                                        ",( 336 ,N'FrmMojodyMoneyKalaExp' ,N'موجودی ریالی کالا تاریخ انقضا' ,N'' ,N'item_FrmMojodyMoneyKalaExp' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:48:02.120' AS DATETIME) ,0xA64CE44E94743B7B099E6EE37789A3FA9512F7F646FC7644 ) " & _
                                        ",( 337 ,N'FrmMojodyMoneyAnbarExp' ,N'موجودی ریالی انبار تاریخ انقضا' ,N'' ,N'item_FrmMojodyMoneyAnbarExp' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:48:33.527' AS DATETIME) ,0xA64CE44E94743B7B7E30DE10B74FF8119C53BF8D32CF85C1 ) " & _
                                        ",( 338 ,N'FrmReportExpair' ,N'گزارش انقضا کالا' ,N'' ,N'item_FrmReportExpair' ,N'' ,11 ,41 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:49:10.703' AS DATETIME) ,0xEEBC9A0636AB0E69820023FFE72ED3C34644472D83E7484B ) " & _
                                        ",( 339 ,N'FrmDefinePosDevice' ,N'تعریف دستگاه کارتخوان' ,N'' ,N'item_FrmDefinePosDevice' ,N'' ,11 ,42 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:50:04.123' AS DATETIME) ,0xB8594892FAF04438C4B5CA5CF3E3DF80D48E67337EA1C4E5 ) " & _
                                        ",( 340 ,N'DefineRole' ,N'تعریف نقش هلدینگ' ,N'' ,N'item_DefineRole' ,N'' ,11 ,44 ,1 ,1 ,1 ,N'fa' ,NULL ,CAST(N'2024-01-30T16:54:25.027' AS DATETIME) ,0x4281115B0A7F9530EEDE7185D4F3D1B4 ) " & _
                                        ",( 341 ,N'Role_Access' ,N'حق دسترسی هلدینگ' ,N'' ,N'item_Role_Access' ,N'' ,11 ,44 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:55:02.373' AS DATETIME) ,0xEC062286E43C6D6F0966387C73CB37AB ) " & _
                                        ",( 342 ,N'FrmDefine_Role_Branch' ,N'رابطه نقش و شعب' ,N'' ,N'item_FrmDefine_Role_Branch' ,N'' ,11 ,44 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:55:18.553' AS DATETIME) ,0xB8594892FAF04438DD6AA34843C1275A8E85AF69880FF34B ) " & _
                                        ",( 343 ,N'SendToBranch' ,N'ارسال به شعب' ,N'' ,N'item_SendToBranch' ,N'' ,11 ,44 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:55:42.627' AS DATETIME) ,0xA8807187B72841CA9F7BDCF09EE3203E ) " & _
                                        ",( 344 ,N'FrmSaveImageInPathHolding' ,N'ذخیره سازی تصاویر در مسیر شعب' ,N'' ,N'item_FrmSaveImageInPathHolding' ,N'' ,11 ,44 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-01-30T16:57:21.407' AS DATETIME) ,0x509284746AF06F51089623A1425F363BC8ABBBC3ABD640514E53DF080A4ED794 ) " & _
                                        ",( 345 ,N'FrmCatalogMaker' ,N'کاتالوگ ساز زرین' ,N'' ,N'item_FrmCatalogMaker' ,N'' ,9 ,45 ,1 ,1 ,1 ,N'fa' ,0 ,CAST(N'2024-06-05T12:24:06.410' AS DATETIME) ,0x805F57E67BDAA1BE22C874BFC7021F30F9A6D57824ED7D39 ); " & _
                                        "SET IDENTITY_INSERT [dbo].[ZarinItem] OFF " & _
                                        "END", ManageCyvovoConectionBank)
                ' Examples from this seed. GetItem(14) returns items 244, 92, 325, 326, 327, 245
                ' and 328, by OrderIndex 1 to 7. GetItem(15) returns 246, 323, 324, 248, 249, 250,
                ' 247 and 265, by OrderIndex 1 to 8. OrderIndex only ranks items within one tab,
                ' so the large values used in other tabs never mix with these.
                com.ExecuteNonQuery()
            End Using
            ' The management connection is closed before the company connection is opened, so each
            ' one is closed once its part of the work is done.
            If Not ManageCyvovoConectionBank.State = ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
            ' From here on the work runs on PublicFunction.ConectionBank. This line is reached
            ' only when every management step has succeeded. So ZarinTheme and ZarinRecentVisit
            ' are created only after the menu, tab and item steps have all gone through in the
            ' same call.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' ZarinTheme and ZarinRecentVisit are created through PublicFunction.ConectionBank,
            ' not through the management connection used for menus, tabs and items. That split is
            ' why GetTRecentVisit reaches ZarinRecentVisit by database name, and why SaveTheme,
            ' GetTheme and SaveRecentVisit run on ConectionBank. The existence test matches the
            ' table name in any schema, as above.
            Using com As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ZarinTheme' ) BEGIN CREATE TABLE [dbo].[ZarinTheme]( [Id] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,[ColorDark] [nchar](10) NOT NULL, [ColorLight] [nchar](10) NOT NULL, [ColorSecondary] [nchar](10) NOT NULL, [Active] [bit] NOT NULL) END", PublicFunction.ConectionBank)
                ' ZarinTheme is created only when absent, and an existing table is not altered.
                ' The seed below names Id, ColorDark, ColorLight, ColorSecondary and Active, so an
                ' existing table needs all five columns.
                com.ExecuteNonQuery()
            End Using
            ' Theme seed through PublicFunction.ConectionBank. As with the menu tables, the table
            ' is emptied first, so every call restores these four rows with Id 1 active and
            ' discards the choice saved by SaveTheme. Colours are six hex digits without a leading
            ' '#'. The columns are nchar(10), so '092635' is read back padded to ten characters
            ' with four trailing spaces, and any parse of the value sees those spaces unless it
            ' trims them.
            Using com As New SqlCommand("Delete [ZarinTheme];if (select Count(Id) From [ZarinTheme]) = 0 begin " & _
                                "SET IDENTITY_INSERT [dbo].[ZarinTheme] ON " & _
                                "" + ";" + _
            "INSERT [dbo].[ZarinTheme] ([Id],[ColorDark], [ColorLight], [ColorSecondary], [Active]) " & _
            "VALUES (1, N'092635', N'0d2c3c', N'5C8374', 1) " & _
            ",(2,N'213c5a', N'2e527a', N'1b61b1', 0) " & _
            ",(3,N'3c3c62', N'464775', N'5b5fc7', 0) " & _
            ",(4,N'5c1f31', N'782e3b', N'a14746', 0) " & _
            ";SET IDENTITY_INSERT [dbo].[ZarinTheme] OFF" & _
            " End", PublicFunction.ConectionBank)
                ' After this batch, GetTheme() returns row 1 only and GetTheme(0, False) returns
                ' rows 1 to 4. SettingProgram is not touched, so a user's ColorId can still name
                ' 2, 3 or 4 while row 1 is the active theme.
                com.ExecuteNonQuery()
            End Using
            ' ZarinRecentVisit has no primary key, and every column allows NULL. It is created
            ' here but never seeded or emptied, so visit history survives a reseed. Because items
            ' are reinserted with the same Ids, its ItemId values keep matching.
            Using com As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ZarinRecentVisit' ) BEGIN CREATE TABLE [dbo].[ZarinRecentVisit]( [Id] [bigint] IDENTITY(1,1) NOT NULL, [ItemId] [bigint] NULL, [ItemOrder] [bigint] NULL, [UserId] [bigint] NULL) End", PublicFunction.ConectionBank)
                ' The table has no primary key and no unique constraint, so nothing in the table
                ' itself prevents two rows for the same user and item. What keeps them unique is
                ' SaveRecentVisit deleting the old row before inserting the new one.
                com.ExecuteNonQuery()
            End Using
            ' This line runs only when every step has succeeded. The management connection was
            ' already closed above, so both connections end closed.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            ' Either connection may be open when a step fails: the management connection during
            ' the first six statements, and ConectionBank during the last three. So both are
            ' tested here.
            If Not ManageCyvovoConectionBank.State = ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
            ' The exception is discarded. A caller cannot tell a full run from one that stopped
            ' part way, which may leave a table empty or created but not yet seeded.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        End Try
    End Sub
#End Region
End Module
