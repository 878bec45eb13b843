''' <summary>
''' Builds the WinForms controls for the main navigation (menu buttons, tab pages, item buttons,
''' colour swatches and search rows) and decides from encrypted activation data whether each one is
''' enabled. Every activation blob is decrypted with the shared DES provider into a string whose
''' first character is a digit flag and whose remainder must equal the control's form, menu or tab
''' name, so "1Tab_CRM" enables the tab named "Tab_CRM". The item builders first check the item's
''' own blob and then pass its tab blob to CheckFeature, which also consults the shared feature
''' list. The creators that set the key and IV must run before CreateItemComboSearch or a direct
''' CheckFeature call, because those two reuse whatever key and IV the provider already holds.
''' </summary>
Module CreateObject
    ''' <summary>
    ''' Shared by every creator; its IV and Key are reloaded from Sec before use, and each
    ''' CreateDecryptor call captures the values current at that moment.
    ''' </summary>
    Public key As New System.Security.Cryptography.DESCryptoServiceProvider()
    Public Sec As New Security
    ''' <summary>
    ''' Module-wide scratch for the latest decrypted string; each creator resets it to "00", whose
    ''' leading 0 reads as inactive, before decrypting.
    ''' </summary>
    Dim DecryptValue As String = ""
    ''' <summary>
    ''' Returns a flat, 217x40 sidebar button that shows colorSecondary on hover and press and
    ''' carries idMenu in Tag for the shared click handler in Frm_main.
    ''' </summary>
    Public Function CreateMenu(idMenu As Integer, text As String, name As String, iconName As String, x As Integer, Y As Integer, colorSecondary As Color) As Button
        Dim result As New Button
        With result
            .Text = text & "  "
            .Font = New Font("Tahoma", 9.5)
            .Cursor = Cursors.Hand
            .FlatAppearance.BorderSize = 0
            .FlatAppearance.MouseOverBackColor = colorSecondary
            .FlatAppearance.MouseDownBackColor = colorSecondary
            .FlatStyle = FlatStyle.Flat
            .ForeColor = Color.White
            ' ResourceManager.GetObject returns Nothing for an unknown resource name, so a wrong
            ' iconName leaves the button without an image rather than failing.
            .Image = My.Resources.ResourceManager.GetObject(iconName)
            .ImageAlign = ContentAlignment.MiddleRight
            .Location = New Point(x, Y)
            .Name = name
            .Tag = idMenu
            .Padding = New Padding(5, 5, 10, 5)
            .Size = New Size(217, 40)
            .TextAlign = ContentAlignment.MiddleRight
            .TextImageRelation = TextImageRelation.TextBeforeImage
            .UseVisualStyleBackColor = True
            AddHandler .Click, AddressOf Frm_main.MenuButton_Click
        End With
        Return result
    End Function
    ''' <summary>
    ''' Builds a tab page holding a stretched background picture and a scrolling right-docked panel,
    ''' enables the page from Tab_Active, and sets the enabled state of the whole main TabControl
    ''' from Menu_Active.
    ''' </summary>
    Public Function CreateTab(idTab As Integer, MenuName As String, text As String, Tab_Active() As Byte, Menu_Active() As Byte) As TabPage
        ' Loads the key and IV before the first decryption below; CreateItemComboSearch and
        ' CheckFeature rely on these values staying in place.
        key.IV = Sec.Kiv
        key.Key = Sec.Kkey
        DecryptValue = "00"
        Dim Tabpage As New TabPage
        Dim panel As New Panel
        Dim picture As New PictureBox

        With Tabpage ' Tabpage
            With picture ' picture
                ' The background resource is picked by the menu name plus the current colour id,
                ' so each colour theme needs its own image per menu.
                .BackgroundImage = My.Resources.ResourceManager.GetObject(MenuName & ColorId)
                .BackgroundImageLayout = ImageLayout.Stretch
                .Dock = DockStyle.Fill
                .Name = "NewPicBox"
                .Tag = MenuName
                .TabIndex = 0
                .TabStop = False
            End With '=================== End with picture
            With panel 'panel
                .Dock = DockStyle.Right
                .Location = New Point(2, 2)
                .Margin = New Padding(2, 2, 2, 2)
                .Name = "NewPanel"
                .Padding = New Padding(22, 24, 22, 24)
                .Size = New Size(955, 583)
                .TabIndex = 1
                .AutoScroll = True
            End With '=================== End with panel
            .Name = "NewTabPage"
            .Text = text
            .Tag = idTab
            .Location = New Point(4, 44)
            .Margin = New Padding(2, 2, 2, 2)
            .Padding = New Padding(2, 2, 2, 2)
            .Size = New Size(959, 587)
            .TabIndex = 0
            .UseVisualStyleBackColor = True
            .AutoScroll = True
        End With ' End with TabPage

        ' Only the leading flag digit is read for the page itself, with no name comparison; a
        ' non-digit first character makes CDbl throw out of this method.
        If CDbl(Sec.StringDecrypt(Tab_Active, key.CreateDecryptor).Substring(0, 1)) = 1 Then
            Tabpage.Enabled = True
        Else
            Tabpage.Enabled = False
        End If

        DecryptValue = Sec.StringDecrypt(Menu_Active, key.CreateDecryptor)
        ' VB's And evaluates both sides, so the Substring call still runs even when the flag is 0.
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = MenuName Then
            ' This writes to the shared TabControl_Main rather than to the new page, so when
            ' several tabs are created in a row, the last call decides the control's state.
            Frm_MainTabs.TabControl_Main.Enabled = True
        Else
            Frm_MainTabs.TabControl_Main.Enabled = False
        End If
        ' Adding the panel after the picture puts it lower in the z-order, so it docks first and
        ' the picture fills the width it leaves.
        Tabpage.Controls.Add(picture)
        Tabpage.Controls.Add(panel)
        Return Tabpage
    End Function
    ''' <summary>
    ''' Creates a right-to-left 230x80 item tile; CreatedDate below 60 appends a suffix to the text
    ''' and draws a pink border, otherwise the border blends into the WhiteSmoke background.
    ''' </summary>
    Public Function CreateItem(IdItem As Integer, FormName As String, text As String, iconName As String, CreatedDate As Integer, Item_Active() As Byte, x As Integer, Y As Integer) As Button
        Dim button As New Button
        key.IV = Sec.Kiv
        key.Key = Sec.Kkey
        DecryptValue = "00"
        If FormName = "DefineGroupP" Then
            FormName = FormName
        End If
        With button
            .Anchor = AnchorStyles.Right Or AnchorStyles.Top
            If CreatedDate < 60 Then
                .Text = text & " (جدید)"
                .FlatAppearance.BorderColor = ColorTranslator.FromHtml("#ff7583")
            Else
                .Text = text
                .FlatAppearance.BorderColor = Color.WhiteSmoke
            End If
            .BackColor = Color.WhiteSmoke
            .FlatStyle = FlatStyle.Flat
            .Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .ForeColor = Color.Black
            .Image = My.Resources.ResourceManager.GetObject(iconName)
            .ImageAlign = ContentAlignment.BottomLeft
            .Location = New Point(x, Y)
            .Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
            .Name = FormName
            .Tag = IdItem
            .RightToLeft = Windows.Forms.RightToLeft.Yes
            .Size = New Size(230, 80)
            .TabIndex = 0
            .TextAlign = ContentAlignment.MiddleLeft
            .TextImageRelation = TextImageRelation.ImageBeforeText
        End With 'End with Button
        DecryptValue = Sec.StringDecrypt(Item_Active, key.CreateDecryptor)
        ' Enabled only when the flag is 1 and the decrypted name matches FormName, which is also
        ' the button's Name used by TabPageButton_Click; for example, a blob decrypting to "0Frm"
        ' leaves button Frm disabled.
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = FormName Then
            button.Enabled = True
        Else
            button.Enabled = False
        End If
        ' All item buttons share one click handler, which can tell them apart by Name and by the
        ' IdItem stored in Tag.
        AddHandler button.Click, AddressOf Frm_MainTabs.TabPageButton_Click
        button.UseVisualStyleBackColor = False
        Return button
    End Function
    ''' <summary>
    ''' Makes a 32x32 swatch from a hex colour without '#'; the swatch whose Id equals the current
    ''' ColorId gets the 3D border that marks it as selected.
    ''' </summary>
    Public Function CreateColorItem(Id As Integer, ColorDark As String, x As Integer, y As Integer) As Panel
        Dim color1 As New Panel
        With color1
            .AutoSize = True
            .BackColor = ColorTranslator.FromHtml("#" & ColorDark)
            .Anchor = AnchorStyles.Right
            .Location = New Point(x, y)
            .Margin = New Padding(2)
            .Name = "ColorPanel"
            .Tag = Id
            .Size = New Size(32, 32)
            If Id = ColorId Then
                .BorderStyle = BorderStyle.Fixed3D
            Else
                .BorderStyle = BorderStyle.FixedSingle
            End If

            .TabIndex = 0
        End With 'End with panel
        AddHandler color1.Click, AddressOf Dialog_colorPicker.Coloritem_Click
        Return color1
    End Function
    ''' <summary>
    ''' Like CreateItem, but a smaller tile with no "new" marker, and enabling also requires the
    ''' tab's feature check to pass.
    ''' </summary>
    Public Function CreateItemNew(IdItem As Integer, FormName As String, text As String, iconName As String, Item_Active() As Byte, x As Integer, y As Integer, TabName As String, TabActive() As Byte) As Button
        Dim button As New Button
        key.IV = Sec.Kiv
        key.Key = Sec.Kkey
        DecryptValue = "00"
        With button
            .BackColor = Color.FromArgb(207, 216, 220)
            .Location = New Point(x, y)
            .FlatAppearance.BorderSize = 0
            .BackColor = Color.WhiteSmoke
            .FlatStyle = FlatStyle.Flat
            .Image = My.Resources.ResourceManager.GetObject(iconName)
            .ImageAlign = ContentAlignment.BottomLeft
            .Font = New Font("Tahoma", 9)
            .Name = FormName
            .Tag = IdItem
            .RightToLeft = RightToLeft.Yes
            .Size = New Size(200, 75)
            .TabIndex = 0
            .Text = text
            .TextAlign = ContentAlignment.MiddleLeft
            .TextImageRelation = TextImageRelation.ImageBeforeText
            .UseVisualStyleBackColor = False
        End With 'End with Button
        DecryptValue = Sec.StringDecrypt(Item_Active, key.CreateDecryptor)
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = FormName Then
            button.Enabled = True
            ' Overrides the True just set, so the final state is whatever CheckFeature returns for
            ' the owning tab.
            button.Enabled = CheckFeature(TabName, TabActive)
        Else
            button.Enabled = False
        End If
        AddHandler button.Click, AddressOf Frm_MainTabs.TabPageButton_Click
        Return button
    End Function
    ''' <summary>
    ''' Compact 120x40 text-only button for the recent-visits list; it uses the same two-stage
    ''' enable check as CreateItemNew.
    ''' </summary>
    Public Function CreateItemRecentVisit(IdItem As Integer, FormName As String, text As String, Item_Active() As Byte, iconName As String, x As Integer, y As Integer, TabName As String, TabActive() As Byte) As Button
        Dim button As New Button
        key.IV = Sec.Kiv
        key.Key = Sec.Kkey
        DecryptValue = "00"
        With button
            .BackColor = Color.FromArgb(207, 216, 220)
            .Location = New Point(x, y)
            .TextAlign = ContentAlignment.MiddleCenter
            .FlatAppearance.BorderSize = 0
            .FlatStyle = FlatStyle.Flat
            .Font = New Font("Tahoma", 8)
            .Name = FormName
            .Tag = IdItem
            .Size = New Size(120, 40)
            .TabIndex = 0
            .Text = text
            .UseVisualStyleBackColor = False
        End With 'End with Button
        DecryptValue = Sec.StringDecrypt(Item_Active, key.CreateDecryptor)
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = FormName Then
            button.Enabled = True
            button.Enabled = CheckFeature(TabName, TabActive)
        Else
            button.Enabled = False
        End If
        AddHandler button.Click, AddressOf Frm_MainTabs.TabPageButton_Click
        Return button
    End Function
    ''' <summary>
    ''' 130x70 text-only button for search results; it uses the same two-stage enable check as
    ''' CreateItemNew.
    ''' </summary>
    Public Function CreateItemSearch(IdItem As Integer, FormName As String, text As String, Item_Active() As Byte, iconName As String, x As Integer, y As Integer, TabName As String, TabActive() As Byte) As Button
        Dim button As New Button
        key.IV = Sec.Kiv
        key.Key = Sec.Kkey
        DecryptValue = "00"
        With button
            .BackColor = Color.FromArgb(207, 216, 220)
            .Location = New Point(x, y)
            .FlatAppearance.BorderSize = 0
            .FlatStyle = FlatStyle.Flat
            .Font = New Font("Tahoma", 9)
            .Name = FormName
            .Tag = IdItem
            .Size = New Size(130, 70)
            .TabIndex = 0
            .Text = text
            .UseVisualStyleBackColor = False
        End With 'End with Button
        DecryptValue = Sec.StringDecrypt(Item_Active, key.CreateDecryptor)
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = FormName Then
            button.Enabled = True
            button.Enabled = CheckFeature(TabName, TabActive)
        Else
            button.Enabled = False
        End If
        AddHandler button.Click, AddressOf Frm_MainTabs.TabPageButton_Click
        Return button
    End Function
    ''' <summary>
    ''' Returns a new, unattached row for the search combo's table, or Nothing when the item or its
    ''' tab is inactive; the caller must add the row to DtCmbSearch itself.
    ''' </summary>
    Public Function CreateItemComboSearch(DtCmbSearch As DataTable, IIdItem As Integer, FormName As String, text As String, Item_Active() As Byte, TabName As String, TabActive() As Byte) As DataRow
        Dim DrItem As DataRow
        ' Uses the key and IV left on the shared provider by an earlier creator call.
        DecryptValue = Sec.StringDecrypt(Item_Active, key.CreateDecryptor)
        If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = FormName Then
            If CheckFeature(TabName, TabActive) = False Then
                Return Nothing
            End If
            DrItem = DtCmbSearch.NewRow
            With DrItem
                ' Packs the id and form name as "id*FormName", e.g. 12 and "Frm" give "12*Frm", so
                ' a consumer can split on '*' to recover both.
                .Item("Id") = IIdItem & "*" & FormName
                .Item("Name") = text
            End With
            Return DrItem
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True only when the tab blob decrypts to flag 1 plus TabName and either the tab has
    ''' no mapped feature or that feature's FeaturStat is set; any exception is reported and yields
    ''' False.
    ''' </summary>
    Public Function CheckFeature(TabName As String, TabActive() As Byte) As Boolean
        Try
            Dim CheckTitle As String
            DecryptValue = "00"
            DecryptValue = Sec.StringDecrypt(TabActive, key.CreateDecryptor)
            If CDbl(DecryptValue.Substring(0, 1)) = 1 And DecryptValue.Substring(1, DecryptValue.Length - 1) = TabName Then
                CheckTitle = ""
                ' Maps each licensed tab to its feature title in PublicFunction.FeatureList.
                Select Case TabName
                    Case "Tab_CRM"
                        CheckTitle = "CRM"
                    Case "Tab_Almass"
                        CheckTitle = "Almas"
                    Case "Tab_ExpirationDate"
                        CheckTitle = "Exp_state"
                    Case "Tab_FinancialAccounting"
                        CheckTitle = "Double_State"
                    Case "Tab_AppOrder"
                        CheckTitle = "ZoState"
                    Case "Tab_CatalogMaker"
                        CheckTitle = "Catalog_State"
                    Case "Tab_TTMS"
                        CheckTitle = "TTMSState"
                    Case "Tab_StoreMaker"
                        CheckTitle = "StoreState"
                    Case "Tab_Salary"
                        CheckTitle = "SalaryState"
                    Case "Tab_DevicePos"
                        CheckTitle = "PosState"
                    Case "Tab_SMSpanel"
                        CheckTitle = "SMS"
                    Case "Tab_TTAC"
                        CheckTitle = "TTAC"
                    Case "Tab_AppWarehousing"
                        CheckTitle = "AppAnbar"
                    Case "Tab_Taxsystem"
                        CheckTitle = "Tax"
                    Case "Tab_Holding"
                        CheckTitle = "IsHolding"
                    Case "Tab_ProductionLine"
                        CheckTitle = "ProductionLine"
                    Case Else
                        ' Tabs without a mapped feature title pass on the activation check alone.
                        Return True
                End Select

                ' First throws if no feature has this title; the Catch below turns that into an
                ' error report and False.
                If PublicFunction.FeatureList.Where(Function(x) x.FeaturName = CheckTitle).First.FeaturStat Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_MainTabs", "CheckFeature")
            Return False
        End Try
        ' Reached when the flag is not 1 or the decrypted name differs from TabName.
        Return False
    End Function
End Module
