' Stand-in for VistaDB's value types (VistaDB.VistaDBTypes), which no package registry serves.
' Only the members this project calls: New(value), Value and IsNull. They are structures, so an
' unset value (Nothing) is a null value. No implicit conversions, so Interval.Convert's overloads
' stay distinct.
Namespace VistaDBTypes

    Public Structure VistaDBDateTime
        Private ReadOnly _value As Date?
        Public Sub New(ByVal value As Date)
            _value = value
        End Sub
        Public ReadOnly Property Value() As Date
            Get
                Return _value.GetValueOrDefault()
            End Get
        End Property
        Public ReadOnly Property IsNull() As Boolean
            Get
                Return Not _value.HasValue
            End Get
        End Property
    End Structure

    Public Structure VistaDBInt32
        Private ReadOnly _value As Integer?
        Public Sub New(ByVal value As Integer)
            _value = value
        End Sub
        Public ReadOnly Property Value() As Integer
            Get
                Return _value.GetValueOrDefault()
            End Get
        End Property
        Public ReadOnly Property IsNull() As Boolean
            Get
                Return Not _value.HasValue
            End Get
        End Property
    End Structure

    Public Structure VistaDBDecimal
        Private ReadOnly _value As Decimal?
        Public Sub New(ByVal value As Decimal)
            _value = value
        End Sub
        Public ReadOnly Property Value() As Decimal
            Get
                Return _value.GetValueOrDefault()
            End Get
        End Property
        Public ReadOnly Property IsNull() As Boolean
            Get
                Return Not _value.HasValue
            End Get
        End Property
    End Structure

    Public Structure VistaDBBoolean
        Private ReadOnly _value As Boolean?
        Public Sub New(ByVal value As Boolean)
            _value = value
        End Sub
        Public ReadOnly Property Value() As Boolean
            Get
                Return _value.GetValueOrDefault()
            End Get
        End Property
        Public ReadOnly Property IsNull() As Boolean
            Get
                Return Not _value.HasValue
            End Get
        End Property
    End Structure

End Namespace
