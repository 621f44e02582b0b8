' Stand-in for My.Computer.Network.DownloadFile and UploadFile with showUI True: in Mono's Visual
' Basic runtime their progress dialog throws NullReferenceException. These overloads do the same
' transfer through the runtime's own code, without the dialog.
Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly m_Network As New TransferNetwork

        Public Shadows ReadOnly Property Network As TransferNetwork
            Get
                Return m_Network
            End Get
        End Property
    End Class

    Friend Class TransferNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub

        Public Overloads Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer)
            MyBase.UploadFile(sourceFileName, address, userName, password, False, connectionTimeout)
        End Sub
    End Class

End Namespace
