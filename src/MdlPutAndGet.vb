''' <summary>
''' Builds rows of option controls on a host panel from a price list, then reads back which list
''' entries the user picked. PutYinHouItem and PutYinQianItem add one child panel for each run of
''' adjacent entries that share a process name. Each child panel holds a named check box, a label
''' and a drop-down with one item per entry in the run. GetProYinHouSelItem and GetProYinQianSelItem
''' walk those child panels in order and emit one Boolean per drop-down item. When the host panel
''' holds only those rows, the result lines up index for index with the list given to the matching
''' Put method, so Put must run first on the same panel.
''' </summary>
Module MdlPutAndGet

    ''' <summary>
    ''' Grows the caller's array by one slot per drop-down item across all rows; an entry is True
    ''' only when its row's check box is ticked and it is that row's selected item. Example: row A
    ''' has two items, is ticked and has its second item selected, and row B has one item and is
    ''' unticked; the result is {False, True, False}. A host panel with no children leaves the array
    ''' as passed.
    ''' </summary>
    Public Sub GetProYinHouSelItem(ByRef YinHouSelItem() As Boolean, ByVal motherPal As Panel)
        Dim i, j, k, m As Integer
        Dim ctlCheck As CheckBox = Nothing
        Dim ctlCombo As ComboBox = Nothing
        Dim panelCount As Integer = motherPal.Controls.Count - 1
        k = 0

        For i = 0 To panelCount
            ctlCheck = Nothing
            ctlCombo = Nothing

            For m = 0 To motherPal.Controls(i).Controls.Count - 1
                If motherPal.Controls(i).Controls(m).Name = "ctlyhus1" Then
                    ctlCheck = motherPal.Controls(i).Controls(m)
                ElseIf motherPal.Controls(i).Controls(m).Name = "ctlyhus3" Then
                    ctlCombo = motherPal.Controls(i).Controls(m)
                End If
            Next

            For j = 0 To ctlCombo.Items.Count - 1
                ' ReDim Preserve keeps the earlier flags while raising the upper bound to k, so k
                ' is both the write index and the final upper bound.
                ReDim Preserve YinHouSelItem(k)

                If ctlCheck.Checked Then
                    If j = ctlCombo.SelectedIndex Then
                        YinHouSelItem(k) = True
                    Else
                        YinHouSelItem(k) = False
                    End If
                Else
                    YinHouSelItem(k) = False
                End If

                k = k + 1
            Next
        Next

    End Sub

    ''' <summary>
    ''' Entries are grouped only while they are adjacent: a change of YinHouGxName starts a new row,
    ''' so the list must be ordered by that name for each name to get one row. Nothing is added for
    ''' a Nothing array.
    ''' </summary>
    Public Sub PutYinHouItem(ByVal YinHouPrice() As LstProYinHouPrice, ByVal MotherPanel As Panel)
        Dim tjRowY As Integer
        Dim ComboDDL As ComboBox = Nothing
        Dim tjStr As String = ""
        Dim i As Integer
        If YinHouPrice Is Nothing Then
            Exit Sub
        End If

        For i = 0 To UBound(YinHouPrice)
            ' tjStr holds the previous entry's group name.
            If YinHouPrice(i).YinHouGxName <> tjStr Then
                tjStr = YinHouPrice(i).YinHouGxName

                Dim tjPane As New Panel
                tjPane.Size = New Size(468, 24)
                ' Rows are 24 pixels tall and spaced 28 apart starting at y=4, so the third row
                ' (tjRowY=2) sits at y=60.
                tjPane.Location = New Point(2, 4 + 28 * tjRowY)
                MotherPanel.Controls.Add(tjPane)

                Dim tjCheck As New CheckBox
                tjCheck.Location = New Point(2, 4)
                tjCheck.Size = New Size(132, 18)
                tjCheck.Text = YinHouPrice(i).YinHouGxName
                tjCheck.ForeColor = Color.Blue
                tjCheck.Visible = True

                Dim tjLabe As New Label
                tjLabe.AutoSize = True
                tjLabe.Location = New Point(136, 4)
                tjLabe.TextAlign = ContentAlignment.MiddleRight
                tjLabe.Text = "请选择"
                tjLabe.Visible = True

                Dim tjCombo As New ComboBox
                tjCombo.Location = New Point(180, 2)
                tjCombo.Size = New Size(180, 20)
                tjCombo.DropDownStyle = ComboBoxStyle.DropDownList
                tjCombo.DropDownWidth = 120
                tjCombo.Visible = True
                tjCombo.Items.Add(YinHouPrice(i).YinHouName)
                ' ComboDDL keeps the latest row's drop-down, so later entries of the same group
                ' are appended to it in the Else branch.
                ComboDDL = tjCombo
                ' Each new drop-down starts with its first entry selected, so a ticked row yields
                ' exactly one True flag.
                ComboDDL.SelectedIndex = 0

                tjCheck.TabIndex = 0
                tjLabe.TabIndex = 1
                tjCombo.TabIndex = 2
                ' GetProYinHouSelItem finds the controls by these names; renaming them breaks the
                ' read-back.
                tjCheck.Name = "ctlyhus1"
                tjLabe.Name = "ctlyhus2"
                tjCombo.Name = "ctlyhus3"

                tjPane.Controls.Add(tjCheck)
                tjPane.Controls.Add(tjLabe)
                tjPane.Controls.Add(tjCombo)

                tjRowY = tjRowY + 1
            Else
                ComboDDL.Items.Add(YinHouPrice(i).YinHouName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flattening as GetProYinHouSelItem, but keyed to the names PutYinQianItem assigns; the
    ''' flag order follows the YinQianPrice array given to PutYinQianItem.
    ''' </summary>
    Public Sub GetProYinQianSelItem(ByRef YinQianSelItem() As Boolean, ByVal motherPal As Panel)
        Dim i, j, k, m As Integer
        Dim ctlCheck As CheckBox = Nothing
        Dim ctlCombo As ComboBox = Nothing
        Dim ctlText As TextBox = Nothing
        Dim panelCount As Integer = motherPal.Controls.Count - 1
        k = 0

        For i = 0 To panelCount
            ctlCheck = Nothing
            ctlCombo = Nothing
            ctlText = Nothing

            For m = 0 To motherPal.Controls(i).Controls.Count - 1
                If motherPal.Controls(i).Controls(m).Name = "ctlyqus1" Then
                    ctlCheck = motherPal.Controls(i).Controls(m)
                ElseIf motherPal.Controls(i).Controls(m).Name = "ctlyqus3" Then
                    ctlCombo = motherPal.Controls(i).Controls(m)
                ElseIf motherPal.Controls(i).Controls(m).Name = "ctlyqus5" Then
                    ctlText = motherPal.Controls(i).Controls(m)
                End If
            Next

            For j = 0 To ctlCombo.Items.Count - 1
                ReDim Preserve YinQianSelItem(k)

                If ctlCheck.Checked Then
                    If j = ctlCombo.SelectedIndex Then
                        YinQianSelItem(k) = True
                    Else
                        YinQianSelItem(k) = False
                    End If
                Else
                    YinQianSelItem(k) = False
                End If

                k = k + 1
            Next
        Next

    End Sub

    ''' <summary>
    ''' Mirrors PutYinHouItem for the YinQianPrice list, grouping adjacent entries by YqGxName, with
    ''' one extra rule for a specific group name.
    ''' </summary>
    Public Sub PutYinQianItem(ByVal YinQianPrice() As LstProYinQianPrice, ByVal MotherPanel As Panel)
        Dim tjRowY As Integer
        Dim ComboDDL As ComboBox = Nothing
        Dim tjStr As String = ""
        Dim i As Integer
        If YinQianPrice Is Nothing Then
            Exit Sub
        End If

        For i = 0 To UBound(YinQianPrice)
            If YinQianPrice(i).YqGxName <> tjStr Then
                tjStr = YinQianPrice(i).YqGxName

                Dim tjPane As New Panel
                tjPane.Size = New Size(468, 24)
                tjPane.Location = New Point(2, 4 + 28 * tjRowY)
                MotherPanel.Controls.Add(tjPane)

                Dim tjCheck As New CheckBox
                tjCheck.Location = New Point(2, 4)
                tjCheck.Size = New Size(132, 18)
                tjCheck.Text = YinQianPrice(i).YqGxName
                tjCheck.ForeColor = Color.Blue
                tjCheck.Visible = True
                ' The row whose group name equals this literal is ticked and locked, so the user
                ' cannot exclude it, and GetProYinQianSelItem reports its selected item as True.
                If tjStr = "晒版" Then
                    tjCheck.Checked = True
                    tjCheck.Enabled = False
                End If

                Dim tjLabe As New Label
                tjLabe.AutoSize = True
                tjLabe.Location = New Point(136, 4)
                tjLabe.TextAlign = ContentAlignment.MiddleRight
                tjLabe.Text = "请选择"
                tjLabe.ForeColor = Color.Black
                tjLabe.Visible = True

                Dim tjCombo As New ComboBox
                tjCombo.Location = New Point(180, 2)
                tjCombo.Size = New Size(180, 20)
                tjCombo.DropDownStyle = ComboBoxStyle.DropDownList
                tjCombo.Visible = True
                tjCombo.Items.Add(YinQianPrice(i).YqName)
                ComboDDL = tjCombo
                ComboDDL.SelectedIndex = 0

                tjCheck.TabIndex = 0
                tjLabe.TabIndex = 1
                tjCombo.TabIndex = 2
                ' GetProYinQianSelItem looks up exactly these names.
                tjCheck.Name = "ctlyqus1"
                tjLabe.Name = "ctlyqus2"
                tjCombo.Name = "ctlyqus3"

                tjPane.Controls.Add(tjCheck)
                tjPane.Controls.Add(tjLabe)
                tjPane.Controls.Add(tjCombo)

                tjRowY = tjRowY + 1
            Else
                ComboDDL.Items.Add(YinQianPrice(i).YqName)
            End If
        Next
    End Sub

End Module
