''' <summary>
''' Tracks whether the user has edited anything in one or more control trees. Each CreateEvents call
''' walks a tree and wires change events on recognised editable controls to a flag in a new private
''' detail object. It then clears that flag and appends the detail to a list. The outer IsDirty
''' reads true when any detail's flag is set, and assigning it pushes the same value to every
''' detail, so setting it to False resets tracking for all registered trees.
''' </summary>
Class DirtyHelper

#Region "DirtyHelper stuff "

    ''' <summary>
    ''' Holds the flag for a single control tree; its handlers only ever set the flag to True, and
    ''' only the outer class clears it.
    ''' </summary>
    Private Class DirtyHelperDetail

        Private mbIsDirty As Boolean

        Public Property IsDirty() As Boolean
            Get
                IsDirty = mbIsDirty
            End Get
            Set(ByVal Value As Boolean)
                mbIsDirty = Value
            End Set
        End Property

        Public Sub CreateEvents(ByVal ctl As Control)
            Dim ctlChild As Control

            For Each ctlChild In ctl.Controls
                CreateEvent(ctlChild)

                ' Children that implement GARDENIA.IAEDirtyControl raise their own AEDirtied event
                ' and are not descended into; other containers are recursed so nested inputs are
                ' still wired.
                If Not TypeOf ctlChild Is GARDENIA.IAEDirtyControl Then
                    If ctlChild.Controls.Count > 0 Then
                        CreateEvents(ctlChild)
                    End If
                End If

            Next
        End Sub
        Sub CreateEvent(ByVal ctl As Control)

            If TypeOf ctl Is GARDENIA.IAEDirtyControl Then

                AddHandler DirectCast(ctl, GARDENIA.IAEDirtyControl).AEDirtied, AddressOf SetDirty

            Else

                ' A ComboBox gets both TextChanged and SelectionChangeCommitted, so typing and a
                ' committed pick each mark it dirty; controls of any unlisted type get no handler
                ' and never set the flag.
                If TypeOf ctl Is TextBox Or _
                    TypeOf ctl Is ComboBox Or _
                    TypeOf ctl Is NumericUpDown Or _
                    TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then

                    AddHandler ctl.TextChanged, AddressOf SetDirty

                End If

                If TypeOf ctl Is CheckBox Or _
                   TypeOf ctl Is RadioButton Then

                    AddHandler ctl.Click, AddressOf SetDirty

                End If

                If TypeOf ctl Is ComboBox Then

                    AddHandler DirectCast(ctl, ComboBox).SelectionChangeCommitted, AddressOf SetDirty

                End If

                If TypeOf ctl Is C1.Win.C1FlexGrid.C1FlexGrid Then

                    ' CellChanged passes RowColEventArgs rather than EventArgs, which is why the
                    ' grid needs the separate SetDirtyFlex handler.
                    AddHandler DirectCast(DirectCast(ctl, C1.Win.C1FlexGrid.C1FlexGrid), C1.Win.C1FlexGrid.C1FlexGridBase).CellChanged, AddressOf SetDirtyFlex

                End If

            End If


        End Sub

        Sub SetDirty(ByVal sender As Object, ByVal e As EventArgs)
            mbIsDirty = True
        End Sub
        Sub SetDirtyFlex(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
            mbIsDirty = True
        End Sub

    End Class

    Private malDetail As New ArrayList

    Public Property IsDirty() As Boolean
        Get
            Dim Detail As DirtyHelperDetail
            ' With no registered details the loop never runs and the getter returns False.
            For Each Detail In malDetail
                If Detail.IsDirty() Then
                    IsDirty = True
                    Exit Property
                End If
            Next
            IsDirty = False
        End Get

        Set(ByVal Value As Boolean)
            Dim Detail As DirtyHelperDetail
            For Each Detail In malDetail
                Detail.IsDirty() = Value
            Next
        End Set
    End Property

    Public Sub CreateEvents(ByVal ctl As Control)
        Dim Detail As New DirtyHelperDetail
        Detail.CreateEvents(ctl)
        ' Each new detail starts clean, whatever was raised while its handlers were attached.
        Detail.IsDirty() = False
        malDetail.Add(Detail)
    End Sub
#End Region

End Class
