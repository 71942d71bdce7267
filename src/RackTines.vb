' Holds a right and a left Double and an integer index, each starting at zero and each exposed
' through a read-write property that stores and returns the value unchanged.
Option Explicit On
Option Strict Off

Public Class RackTines
    Private m_Right As Double = 0.0
    Private m_Left As Double = 0.0
    Private m_Index As Integer = 0

#Region " Properties "

    ''' <summary>
    ''' The setter accepts any integer, negative included, since nothing here checks its range.
    ''' </summary>
    Public Property Index() As Integer
        Set(ByVal Value As Integer)
            m_Index = Value
        End Set
        Get
            Return m_Index
        End Get
    End Property ' Index

    Public Property RightTine() As Double
        Set(ByVal Value As Double)
            m_Right = Value
        End Set
        Get
            Return m_Right
        End Get
    End Property ' RightTine

    Public Property LeftTine() As Double
        Set(ByVal Value As Double)
            m_Left = Value
        End Set
        Get
            Return m_Left
        End Get
    End Property ' LeftTine

#End Region ' Properties

End Class ' RackTines
