''' <summary>
''' The program's connection to LibreOffice: one service manager, made by COM automation, and its
''' desktop, which opens the Writer documents.
''' </summary>
Public Module OOoTools

    Private objServiceManager As Object
    Private objDesktop As Object

    Public Sub ConnectOpenOffice()
        objServiceManager = CreateObject("com.sun.star.ServiceManager")
        objDesktop = objServiceManager.createInstance("com.sun.star.frame.Desktop")
    End Sub

    ''' <summary>
    ''' The desktop of the connection; a caller that has not connected first is connected here.
    ''' </summary>
    Public ReadOnly Property StarDesktop As Object
        Get
            If objDesktop Is Nothing Then ConnectOpenOffice()
            Return objDesktop
        End Get
    End Property

    ''' <summary>
    ''' The empty property list that LibreOffice calls take when no property is set.
    ''' </summary>
    Public Function dummyArray() As Object()
        Return New Object() {}
    End Function

    ''' <summary>
    ''' Lets the connection go. With CloseDesktop False the documents made through it stay open
    ''' for the user; with True the desktop is ended, and its documents with it.
    ''' </summary>
    Public Sub DisconnectOpenOffice(ByVal CloseDesktop As Boolean)
        If CloseDesktop And objDesktop IsNot Nothing Then objDesktop.terminate()
        objDesktop = Nothing
        objServiceManager = Nothing
    End Sub

End Module
