''' <summary>
''' Gives the rest of the add-in a reference to the running add-in; Initialize sets it.
''' </summary>
Partial Friend NotInheritable Class Globals
    Private Shared _BasketballAddIn As BasketballAddIn

    Friend Shared Property BasketballAddIn() As BasketballAddIn
        Get
            Return _BasketballAddIn
        End Get
        Set(ByVal value As BasketballAddIn)
            _BasketballAddIn = value
        End Set
    End Property
End Class
