''' <summary>
''' Starts with an empty path, index 0 and not selected.
''' </summary>
Public Class HPicture
    Private sPath As String = ""
    Private bSelected As Boolean = False
    Private iIndex As Integer = 0

    ''' <summary>
    ''' Any integer is stored as given, with no range or uniqueness check.
    ''' </summary>
    Property Index As Integer
        Get
            Return iIndex
        End Get
        Set(value As Integer)
            iIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The path is stored unchecked, so Nothing can replace the empty-string default.
    ''' </summary>
    Property PicPath As String
        Get
            Return sPath
        End Get
        Set(value As String)
            sPath = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the flag only updates the field and raises no notification.
    ''' </summary>
    Property IsSelected As Boolean
        Get
            Return bSelected
        End Get
        Set(value As Boolean)
            bSelected = value
        End Set
    End Property
End Class
