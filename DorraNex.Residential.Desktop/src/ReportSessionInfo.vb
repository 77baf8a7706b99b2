Option Strict On

''' <summary>
''' Manages global reporting information for the current application domain.
''' </summary>
Friend Class ReportSessionInfo

    Friend Shared AllReportTitles As Hashtable
    Private Shared m_Instance As ReportSessionInfo = Nothing

    Public Sub New()
        ' AllReportTitles is shared, so only the first instance creates it and later instances
        ' keep its titles.
        If AllReportTitles Is Nothing Then AllReportTitles = New Hashtable

        m_ReportCount = 0

        ' Each instance gets its own empty NameCollection, and ReportCount starts at zero.
        m_NameCollection = New Hashtable

    End Sub


    ''' <summary>
    ''' Clean up all Report objects and reset to initial conditions
    ''' </summary>
    Friend Shared Sub Clear()

    End Sub

    ''' <summary>
    ''' Table of report collections; supports accessing a group of reports by name
    ''' </summary>
    Private m_NameCollection As Hashtable

    Friend ReadOnly Property NameCollection() As Hashtable
        Get
            Return m_NameCollection
        End Get
    End Property


    Private m_ReportCount As Integer

    Friend ReadOnly Property ReportCount() As Integer
        Get
            Return m_ReportCount
        End Get
    End Property

End Class
