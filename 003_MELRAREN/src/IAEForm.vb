''' <summary>
''' Contract for a form whose setup runs through InitializeForm and reports success.
''' </summary>
Friend Interface IAEForm
  Function InitializeForm() As Boolean
End Interface
