''' <summary>
''' Exposes four Double reference values, each read from and written straight to the Value of its
''' own control. The controls hold the state and the class keeps no copy of it, so the properties
''' are independent and can be set in any order.
''' </summary>
Public Class RgrTst_SetPulseRef

    Public Property PlsRef As Double
        Get
            Return udPlsRef.Value
        End Get
        Set(value As Double)
            udPlsRef.Value = value
        End Set
    End Property

    Public Property PkRef As Double
        Get
            Return udPkRef.Value
        End Get
        Set(value As Double)
            udPkRef.Value = value
        End Set
    End Property

    Public Property AvgRef As Double
        Get
            Return udAvgRef.Value
        End Get
        Set(value As Double)
            udAvgRef.Value = value
        End Set
    End Property

    Public Property DCRef As Double
        Get
            Return udDCRef.Value
        End Get
        Set(value As Double)
            udDCRef.Value = value
        End Set
    End Property

End Class
