''' <summary>
''' Holds an item whose quantity is kept in two linked units when DKKala is true. Setting either
''' count recomputes the other from the DKKolKala to DKJozKala ratio, rounded to three decimals.
''' When DKKala is false, setting either count zeroes the other. SetByScale sends a measured value
''' to the unit that DKKala selects, and LoadOriginalCount restores the counts the full constructor
''' captured.
''' </summary>
Public Class ScaleFactorItem

    Public ReadOnly Property UniqueID() As Decimal
    Public Property GroupKala As String
    Public Property IDKala As Decimal
    Public Property NameKala As String

    Public Property DKKala As Boolean
    Public ReadOnly Property DKKolKala As Decimal
    Public ReadOnly Property DKJozKala As Decimal

    Private _KolCount As Decimal
    Public Property KolCount() As Decimal
        Get
            Return _KolCount
        End Get
        Set(ByVal Value As Decimal)
            _KolCount = Value
            If DKKala = True Then
                ' For example, DKKolKala 1, DKJozKala 12 and KolCount 2.5 give (2.5 / 1) * 12 =
                ' 30. With DKKala true, a zero DKKolKala raises DivideByZeroException.
                _JozCount = (_KolCount / _DKKolKala) * _DKJozKala
                _JozCount = Math.Round(_JozCount, 3)
            Else
                _JozCount = 0
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalKolCount() As Decimal

    Private _JozCount As Decimal
    Public Property JozCount() As Decimal
        Get
            Return _JozCount
        End Get
        Set(ByVal Value As Decimal)
            _JozCount = Value
            If DKKala = True Then
                ' This is the reverse of the KolCount setter: with the same ratio, JozCount 30
                ' gives (30 / 12) * 1 = 2.5.
                _KolCount = (_JozCount / _DKJozKala) * _DKKolKala
                _KolCount = Math.Round(_KolCount, 3)
            Else
                _KolCount = 0
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalJozCount() As Decimal

    Public Property Vahed As String
    Public Property Fe As String
    Public Property Discount As String

    Public Property IsMeasured As Boolean

    Public Sub SetByScale(ByVal Count As Decimal)
        If _DKKala = True Then
            JozCount = Count
        Else
            KolCount = Count
        End If
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so neither setter recalculates and both counts return
    ''' exactly as captured. After the parameterless constructor, both originals are zero.
    ''' </summary>
    Public Sub LoadOriginalCount()
        _KolCount = _OriginalKolCount
        _JozCount = _OriginalJozCount
    End Sub

    Sub New()

    End Sub

    Sub New(UniqueID As Decimal, GroupKala As String,
            IDKala As String,
            NameKala As String, DKKala As Boolean,
            DKKolKala As Decimal, DKJozKala As Decimal,
            KolCount As Decimal, JozCount As Decimal,
            Vahed As String, Fe As String, Discount As String)

        _UniqueID = UniqueID
        _GroupKala = GroupKala
        ' IDKala arrives as text and is converted to Decimal implicitly, so non-numeric text
        ' throws InvalidCastException.
        _IDKala = IDKala
        _NameKala = NameKala
        _DKKala = DKKala
        _DKKolKala = DKKolKala
        _DKJozKala = DKJozKala
        ' Fields are set directly, so the given counts are kept even if they disagree with the
        ' ratio.
        _KolCount = KolCount
        _OriginalKolCount = KolCount
        _JozCount = JozCount
        _OriginalJozCount = JozCount
        _Vahed = Vahed
        _Fe = Fe
        _Discount = Discount
        _IsMeasured = False
    End Sub


End Class
