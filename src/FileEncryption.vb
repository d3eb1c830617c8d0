Imports System.IO, System.Security.Cryptography
Public Class FileEncryption
#Region "private variables"
        ' holds the password needed to encrypt or decrypt files
        Private password As String = ""

        ' hold the key and the initialization vector gen. from the pass
        Private encryptionKey As Byte() = Nothing
        Private encryptionIV As Byte() = Nothing

        ' handles to the file on which we work
        Private inputFile As FileStream = Nothing
        Private outputFile As FileStream = Nothing
#End Region

        ''' <summary>
        ''' constructor
        ''' </summary>
        ''' <param name="password">string. password used for encryption/decryption</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal password As String)
            Me.password = password
            Me.encryptionKey = Me.generateKey()
            Me.encryptionIV = Me.generateIV()
        End Sub


#Region "decrypt/encrypt"
        ''' <summary>
        ''' encrypt a file
        ''' </summary>
        ''' <param name="input">string. path to the file we want to encrypt</param>
        ''' <param name="output">string. path to the file where we want to write
        ''' the output (encrypted) data</param>
        ''' <remarks></remarks>
        Public Sub encryptFile(ByVal input As String, ByVal output As String)
            Try
                ' open the input file
                Me.inputFile = New FileStream(input, FileMode.Open, _
                                              FileAccess.Read)
                ' open the output file
                Me.outputFile = New FileStream(output, FileMode.OpenOrCreate, _
                                               FileAccess.Write)
                ' set it's length - reset if needed
                Me.outputFile.SetLength(0)

                ' input buffer
                Dim buffer(4096) As Byte

                ' some info about the data encryption
                Dim bytesRead As Integer
                Dim bytesProcessed As Long = 0

                ' total file size
                Dim filesize As Long = Me.inputFile.Length

                ' we use this stream to encrypt the data
                Dim csEncrypt As CryptoStream

                ' create the file encryption object
                Dim fileEncryption As New RijndaelManaged

                ' create the crypto stream
                csEncrypt = New CryptoStream(Me.outputFile, _
                                            fileEncryption.CreateEncryptor(Me.encryptionKey, _
                                               Me.encryptionIV), _
                                               CryptoStreamMode.Write)

                ' read until we have no more data to process
                While (bytesProcessed < filesize)
                    ' read a chunk from the file
                    bytesRead = Me.inputFile.Read(buffer, 0, 4096)
                    ' encrypt this chunk
                    csEncrypt.Write(buffer, 0, bytesRead)
                    ' increment the number of bytes processed
                    bytesProcessed = bytesProcessed + bytesRead
                End While

                ' close streams
                csEncrypt.Close()
                Me.inputFile.Close()
                Me.outputFile.Close()

                ' delete input file
                File.Delete(input)

            Catch ex As Exception
                ' let go of both files, and tell the caller that nothing was encrypted
                If Me.inputFile IsNot Nothing Then Me.inputFile.Close()
                If Me.outputFile IsNot Nothing Then Me.outputFile.Close()
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' decrypts a file
        ''' </summary>
        ''' <param name="input">string. path to the file needed to decrypt</param>
        ''' <param name="output">string. path to the file where we want to write
        ''' the decrypted data</param>
        ''' <remarks></remarks>
        Public Sub decryptFile(ByVal input As String, ByVal output As String)
            Try
                ' open the input file
                Me.inputFile = New FileStream(input, FileMode.Open, _
                                              FileAccess.Read)
                ' open the output file
                Me.outputFile = New FileStream(output, FileMode.OpenOrCreate, _
                                               FileAccess.Write)
                ' set it's length - reset if needed
                Me.outputFile.SetLength(0)

                ' input buffer
                Dim buffer(4096) As Byte

                ' some info about the data decryption
                Dim bytesRead As Integer
                Dim bytesProcessed As Long = 0

                ' total file size
                Dim filesize As Long = Me.inputFile.Length

                ' we use this stream to decrypt the data
                Dim csDecrypt As CryptoStream

                ' create the file encryption object
                Dim fileDecryption As New RijndaelManaged

                ' create the crypto stream
                csDecrypt = New CryptoStream(Me.outputFile, _
                                            fileDecryption.CreateDecryptor(Me.encryptionKey, _
                                               Me.encryptionIV), _
                                               CryptoStreamMode.Write)

                ' read until we have no more data to process
                While (bytesProcessed < filesize)
                    ' read a chunk from the file
                    bytesRead = Me.inputFile.Read(buffer, 0, 4096)
                    ' decrypt this chunk
                    csDecrypt.Write(buffer, 0, bytesRead)
                    ' increment the number of bytes processed
                    bytesProcessed = bytesProcessed + bytesRead
                End While

                ' close streams
                csDecrypt.Close()
                Me.inputFile.Close()
                Me.outputFile.Close()

                ' delete input file
                File.Delete(input)

            Catch ex As Exception
                ' a wrong password fails here: let go of both files, so the input can be used again,
                ' and tell the caller that nothing was decrypted
                If Me.inputFile IsNot Nothing Then Me.inputFile.Close()
                If Me.outputFile IsNot Nothing Then Me.outputFile.Close()
                Throw
            End Try
        End Sub
#End Region

#Region "generate key and initialization vector"
        ''' <summary>
        ''' generates the key used in encryption and description
        ''' </summary>
        ''' <returns>byte(); array holding the key</returns>
        ''' <remarks></remarks>
        Private Function generateKey() As Byte()
            Try
                ' t. char array representation of our password
                Dim keySource As Char() = Me.password.ToCharArray()

                ' t. upper bound of the array
                Dim arrayBound As Integer = keySource.GetUpperBound(0)

                ' t. byte array representation of the password
                Dim keyBytes(arrayBound) As Byte

                ' t. index into the array
                Dim index As Long = 0

                ' build the key hash stuff
                Dim keyHash As New SHA512Managed

                ' convert the char password to byte array
                For index = 0 To keySource.GetUpperBound(0)
                    ' convert the char to byte: a code past one byte keeps its low byte
                    keyBytes(index) = CType( _
                            Asc(keySource(index)) And &HFF, Byte)
                Next

                ' get the key binary hash object
                Dim fullKeyHash As Byte() = keyHash.ComputeHash(keyBytes)

                ' maximum size for encryption keys is a 256bit array
                Dim actualKey(31) As Byte

                ' loop throught fullkeyhash and build our short key
                For index = 0 To 31
                    actualKey(index) = fullKeyHash(index)
                Next

                ' return the short encryption key
                Return actualKey

            Catch ex As Exception
                ' on error
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' generates the initialization vector
        ''' </summary>
        ''' <returns>byte(); array holding the IV</returns>
        ''' <remarks></remarks>
        Private Function generateIV() As Byte()
            Try
                ' t. char array representation of our password
                Dim keySource As Char() = Me.password.ToCharArray()

                ' t. upper bound of the array
                Dim arrayBound As Integer = keySource.GetUpperBound(0)

                ' t. byte array representation of the password
                Dim ivBytes(arrayBound) As Byte

                ' t. index into the array
                Dim index As Long = 0

                ' build the key hash stuff
                Dim keyHash As New SHA512Managed

                ' convert the char password to byte array
                For index = 0 To keySource.GetUpperBound(0)
                    ' convert the char to byte: a code past one byte keeps its low byte
                    ivBytes(index) = CType( _
                            Asc(keySource(index)) And &HFF, Byte)
                Next

                ' get the key binary hash object
                Dim fullKeyHash As Byte() = keyHash.ComputeHash(ivBytes)

                ' initialization vector for AES is a 128bit array
                Dim IV(15) As Byte

                ' loop throught fullkeyhash and build our short IV
                For index = 32 To 47
                    IV(index - 32) = fullKeyHash(index)
                Next

                ' return the short initialization vector
                Return IV

            Catch ex As Exception
                ' on error
                Return Nothing
            End Try
        End Function
#End Region

End Class
