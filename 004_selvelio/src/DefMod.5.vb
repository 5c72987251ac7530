' Supplies comparers that order MaliyetSatiriType values by Kur2Top or Kur2TopKDV for generic
' sorts such as List.Sort, plus a serializable NakliyeType record. Each comparer holds no state
' and reads only one field of each argument, so one instance can be reused across sorts. Equal
' values compare as 0, so the sort decides their relative order.
Imports System.Math

Partial Public Module DefMod
    Partial Public Structure MaliyetSatiriType
        Partial Public Class SortByKur2Toprev
            Implements IComparer(Of MaliyetSatiriType)
            ''' <summary>
            ''' Orders lines by Kur2Top, lowest first. It returns -1 when x is strictly lower,
            ''' 1 when x is strictly higher, otherwise 0.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer Implements System.Collections.Generic.IComparer(Of MaliyetSatiriType).Compare
                Dim a As MaliyetSatiriType = CType(x, MaliyetSatiriType)
                Dim b As MaliyetSatiriType = CType(y, MaliyetSatiriType)
                If a.Kur2Top < b.Kur2Top Then Return -1 Else If a.Kur2Top > b.Kur2Top Then Return 1 Else Return 0
            End Function
        End Class
        ''' <summary>
        ''' Orders by Kur2TopKDV highest first because it tests b against a. With x at 5 and y at 3,
        ''' b &lt; a holds and it returns -1, so x sorts ahead.
        ''' </summary>
        Class SortByKur2TopKDV
            Implements IComparer(Of MaliyetSatiriType)
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer Implements System.Collections.Generic.IComparer(Of MaliyetSatiriType).Compare
                Dim a As MaliyetSatiriType = CType(x, MaliyetSatiriType)
                Dim b As MaliyetSatiriType = CType(y, MaliyetSatiriType)
                If b.Kur2TopKDV < a.Kur2TopKDV Then Return -1 Else If b.Kur2TopKDV > a.Kur2TopKDV Then Return 1 Else Return 0
            End Function
        End Class
        ''' <summary>
        ''' Uses the same test with the operands in natural order, so it gives lowest Kur2TopKDV
        ''' first, the reverse of SortByKur2TopKDV.
        ''' </summary>
        Class SortByKur2TopKDVrev
            Implements IComparer(Of MaliyetSatiriType)
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer Implements System.Collections.Generic.IComparer(Of MaliyetSatiriType).Compare
                Dim a As MaliyetSatiriType = CType(x, MaliyetSatiriType)
                Dim b As MaliyetSatiriType = CType(y, MaliyetSatiriType)
                If a.Kur2TopKDV < b.Kur2TopKDV Then Return -1 Else If a.Kur2TopKDV > b.Kur2TopKDV Then Return 1 Else Return 0
            End Function
        End Class
    End Structure

    ''' <summary>
    ''' Serializable lets runtime serializers persist every field below, so renaming a field or
    ''' changing its type changes the serialized shape.
    ''' </summary>
    <Serializable()> Public Structure NakliyeType
        Dim IsKalemAdi As String
        Dim AracTipi As String
        Dim TopHacim As Single
        Dim Hacim As Single
        Dim Birim As String
        Dim Sefer As Integer
    End Structure


End Module
