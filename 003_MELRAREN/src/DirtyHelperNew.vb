''' <summary>
''' Tracks whether the user has changed any editable control on a form. CreateEvents walks a control
''' tree recursively, and CreateEvent attaches SetDirty or SetDirtyFlex to the change event that
''' fits each control's type. Either handler sets the flag and raises Dirtied. Controls that
''' implement GARDENIA.IAEDirtyControl report through their own AEDirtied event, and their children
''' are not walked. RemoveEvent detaches the same handlers from one control only, and setting
''' IsDirty to False clears the flag without raising anything.
''' </summary>
Friend Class DirtyHelperNew
    Public Event Dirtied()

    Public Property IsDirty() As Boolean
        Get
            Return mbIsDirty
        End Get
        Set(value As Boolean)
            mbIsDirty = value
            ' Only a True assignment raises Dirtied, so resetting the flag after a save stays
            ' silent.
            If value Then
                RaiseEvent Dirtied()
            End If
        End Set
    End Property
    Dim mbIsDirty As Boolean

    Public Sub CreateEvents(ByVal ctl As System.Windows.Forms.Control)

        Dim myctl As System.Windows.Forms.Control
        For Each myctl In ctl.Controls
            CreateEvent(myctl)
            ' Children of a dirty-aware control are left to that control, so only other containers
            ' with children are descended into.
            If Not TypeOf myctl Is GARDENIA.IAEDirtyControl Then
                If myctl.Controls.Count > 0 Then
                    CreateEvents(myctl)
                End If
            End If
        Next

    End Sub

    Public Sub CreateEvent(ByVal ctl As System.Windows.Forms.Control)

        If TypeOf ctl Is GARDENIA.IAEDirtyControl Then
            AddHandler CType(ctl, GARDENIA.IAEDirtyControl).AEDirtied, AddressOf SetDirty
            ' Exit Sub keeps the type checks below from hooking a second handler when a
            ' dirty-aware control is also, for example, a TextBox.
            Exit Sub
        End If
        ' ComboBox matches here and again further down, so typed text and committed list
        ' selections both mark the helper dirty.
        If TypeOf ctl Is TextBox Or
            TypeOf ctl Is ComboBox Or
            TypeOf ctl Is C1.Win.C1Input.C1TextBox Or
            TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then
            AddHandler ctl.TextChanged, AddressOf SetDirty
        End If
        If TypeOf ctl Is CheckBox Then
            AddHandler ctl.Click, AddressOf SetDirty
        End If
        If TypeOf ctl Is RadioButton Then
            AddHandler CType(ctl, RadioButton).CheckedChanged, AddressOf SetDirty
        End If
        If TypeOf ctl Is ComboBox Then
            AddHandler CType(ctl, ComboBox).SelectionChangeCommitted, AddressOf SetDirty
        End If
        If TypeOf ctl Is C1.Win.C1FlexGrid.C1FlexGrid Then
            AddHandler CType(ctl, C1.Win.C1FlexGrid.C1FlexGrid).CellChanged, AddressOf SetDirtyFlex
        End If

    End Sub

    ''' <summary>
    ''' Mirrors CreateEvent branch for branch so that each handler added there can be taken off. It
    ''' handles one control, so callers must walk children themselves.
    ''' </summary>
    Public Sub RemoveEvent(ByVal ctl As System.Windows.Forms.Control)

        If TypeOf ctl Is GARDENIA.IAEDirtyControl Then
            RemoveHandler CType(ctl, GARDENIA.IAEDirtyControl).AEDirtied, AddressOf SetDirty
            Exit Sub
        End If
        If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is C1.Win.C1Input.C1TextBox Or TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then
            RemoveHandler ctl.TextChanged, AddressOf SetDirty
        End If
        If TypeOf ctl Is CheckBox Then
            RemoveHandler ctl.Click, AddressOf SetDirty
        End If
        If TypeOf ctl Is RadioButton Then
            RemoveHandler CType(ctl, RadioButton).CheckedChanged, AddressOf SetDirty
        End If
        If TypeOf ctl Is ComboBox Then
            RemoveHandler CType(ctl, ComboBox).SelectionChangeCommitted, AddressOf SetDirty
        End If
        If TypeOf ctl Is C1.Win.C1FlexGrid.C1FlexGrid Then
            RemoveHandler CType(ctl, C1.Win.C1FlexGrid.C1FlexGrid).CellChanged, AddressOf SetDirtyFlex
        End If

    End Sub

    Public Sub SetDirty(ByVal sender As Object, ByVal e As System.EventArgs)

        mbIsDirty = True
        RaiseEvent Dirtied()

    End Sub

    ''' <summary>
    ''' A separate handler is needed because CellChanged passes RowColEventArgs rather than plain
    ''' EventArgs.
    ''' </summary>
    Public Sub SetDirtyFlex(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)

        mbIsDirty = True
        RaiseEvent Dirtied()

    End Sub

End Class
