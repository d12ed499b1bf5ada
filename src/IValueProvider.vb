''' <summary>
''' Declares members for reporting readiness, returning a value typed as Object, and resetting.
''' </summary>
Friend Interface IValueProvider
    Function IsReady() As Boolean
    Function GetValue() As Object
    Sub Reset()
End Interface
