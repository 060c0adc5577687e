Module StandardWA

    ''' <summary>
    ''' Returns the CustomerRef field for Mode 1 to 7. Any other mode, or any error, returns a
    ''' single space rather than an empty string.
    ''' </summary>
    Public Function GetRef(ByVal Mode As Integer)
        ' Get the current contents of the CustomerRef buffer    
        Try
            With CustomerRef
                Select Case Mode
                    Case 1  ' title
                        GetRef = .Title
                    Case 2 ' first name
                        GetRef = .FirstName
                    Case 3 ' last name
                        GetRef = .LastName
                    Case 4  ' phone
                        GetRef = .Phone
                    Case 5 ' email
                        GetRef = .Email
                    Case 6 ' centre reference
                        GetRef = .CentreRef
                    Case 7  ' CUId, reference number
                        GetRef = .CUId
                    Case Else
                        GetRef = " "
                End Select
            End With
        Catch ex As Exception
            GetRef = " "
        End Try
    End Function

    ''' <summary>
    ''' Mode 0 clears every field except Title. Unknown modes do nothing, and errors are swallowed,
    ''' so a failed assignment leaves the field unchanged.
    ''' </summary>
    Public Sub SetRef(ByVal Mode As Integer, Optional ByVal Value As Object = 0)
        ' Set or clear the current contents of the CustomerRef buffer
        Try
            With CustomerRef
                Select Case Mode
                    Case 0  ' Clear buffer
                        .FirstName = ""
                        .LastName = ""
                        .Phone = ""
                        .Email = ""
                        .CentreRef = ""
                        .CUId = 0
                    Case 1  ' title
                        .Title = Value
                    Case 2 ' first name
                        .FirstName = Value
                    Case 3 ' last name
                        .LastName = Value
                    Case 4  ' phone
                        .Phone = Value
                    Case 5 ' email
                        .Email = Value
                    Case 6 ' centre reference
                        .CentreRef = Value
                    Case 7  ' CUId
                        .CUId = Value
                End Select
            End With
        Catch ex As Exception
        End Try
    End Sub


End Module
