''' <summary>
''' Exposes cndtmEmptyDate, a new default DateTime on each read, equal to DateTime.MinValue.
''' </summary>
Friend Class glbConstants
    Friend Shared ReadOnly Property cndtmEmptyDate As DateTime
        Get
            Return New DateTime
        End Get
    End Property
End Class
