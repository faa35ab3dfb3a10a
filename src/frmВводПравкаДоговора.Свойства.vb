' Holds state handed to the form from outside: references to the contracts form and the
' ended-contracts form, a mode string, a forestry code and cdNum, each kept in its own backing
' field.
Partial Public Class frmВводПравкаДоговора
    Inherits System.Windows.Forms.Form

    Property frmContracts() As frmДоговоры
        Get
            Return frmContracts_
        End Get
        Set(ByVal value As frmДоговоры)
            frmContracts_ = value
        End Set
    End Property

    Property frmContractsEnd() As frmДоговорыПрекращенные
        Get
            Return frmContractsEnd_
        End Get
        Set(ByVal value As frmДоговорыПрекращенные)
            frmContractsEnd_ = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any string, including Nothing or empty, with no check against a fixed set
    ''' of modes.
    ''' </summary>
    Property mode() As String
        Get
            Return nameMode
        End Get
        Set(ByVal value As String)
            nameMode = value
        End Set
    End Property

    Property ForestCode() As String
        Get
            Return _forestryCode
        End Get
        Set(ByVal value As String)
            _forestryCode = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other properties, this passes straight through to its field, so the value is kept
    ''' exactly as assigned.
    ''' </summary>
    Property cdNum As String
        Get
            Return cdNum_
        End Get
        Set(ByVal value As String)
            cdNum_ = value
        End Set
    End Property

End Class
