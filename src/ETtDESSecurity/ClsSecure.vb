Imports System.Security.Cryptography            ' Required for encryption and hash
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace ETtDESSecurity
    Public Class ClsSecure


        ' Key should ideally be a 24 byte string (placeholder values, replace with the real key)
        Private key As Byte() = New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, _
            17, 18, 19, 20, 21, 22, 23, 24}
        Private iv As Byte() = New Byte() {1, 2, 3, 4, 5, 6, 7, 8}

        Public Function EncryptString(ByVal plainText As String) As String

            Try

                Dim buffer As Byte() = New UTF8Encoding().GetBytes(plainText)
                Dim des As ICryptoTransform = (New TripleDESCryptoServiceProvider).CreateEncryptor(Me.key, Me.iv)
                Dim ms As New MemoryStream()
                Dim encstream As New CryptoStream(ms, des, CryptoStreamMode.Write)
                encstream.Write(buffer, 0, buffer.Length)
                encstream.FlushFinalBlock()
                ms.Position = 0
                Dim encryptedText As String = Convert.ToBase64String(ms.ToArray)
                encstream.Close()

                EncryptString = encryptedText
            Catch ex As Exception
                EncryptString = String.Empty
            End Try

        End Function


        Public Function DecryptString(ByVal inputInString As String) As String

            Try

                Dim encoding As UTF8Encoding = New UTF8Encoding
                Dim des As ICryptoTransform = (New TripleDESCryptoServiceProvider).CreateDecryptor(Me.key, Me.iv)
                Dim ms As New MemoryStream()
                Dim cs As New CryptoStream(ms, des, CryptoStreamMode.Write)
                Dim buffer As Byte() = Convert.FromBase64String(inputInString)
                cs.Write(buffer, 0, buffer.Length)
                cs.FlushFinalBlock()
                ms.Position = 0
                Dim plainTextBytes As Byte() = New Byte(CInt(ms.Length - 1L)) {}
                ms.Read(plainTextBytes, 0, CInt(ms.Length))
                cs.Close()
                DecryptString = New UTF8Encoding().GetString(plainTextBytes)

            Catch ex As Exception
                DecryptString = String.Empty
            End Try

        End Function

        'DATASET TO STRING FUNCTION
        Public Function DatasetToString(ByVal data As DataSet) As String
            Dim stream As New MemoryStream()
            data.WriteXml(stream)
            Return System.Text.Encoding.UTF8.GetString(stream.ToArray())
        End Function

        'STRING TO DATASET FUNCTION
        Public Function StringToDataset(ByVal XmlData As String) As DataSet
            'First Converting Encrypt String to Data Stream -->Using a Memory Stream Object
            Dim MStream As MemoryStream = New MemoryStream(Text.Encoding.UTF8.GetBytes(XmlData))
            Dim data As New DataSet()
            Dim settings As New XmlReaderSettings()
            settings.DtdProcessing = DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(MStream, settings)
                data.ReadXml(reader, XmlReadMode.InferSchema)
            End Using
            Return data
        End Function

        'Encrypt dataset to string
        Public Function GetEncryptDataset(ByVal ds As DataSet) As String
            Dim strData As String = DatasetToString(ds)
            Return EncryptString(strData)
        End Function

        'DECRYPT STRING TO DATASET FUNCTION
        Public Function GetDecryptDataset(ByVal encString As String) As DataSet
            Dim decData As String = DecryptString(encString)
            Return StringToDataset(decData)
        End Function

        Public Function GetEncryptedPW(ByVal Data As String) As String
            Dim crptHash As New SHA1Managed
            Convert.ToBase64String(crptHash.ComputeHash(System.Text.Encoding.ASCII.GetBytes(Data)))
            Dim encData As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(Data))
            Return encData
        End Function

        Public Function GetDecryptedPW(ByVal Data As String) As String
            Dim encData() As Byte
            encData = Convert.FromBase64String(Data)
            Dim dcrptData As String
            dcrptData = System.Text.Encoding.ASCII.GetString(encData)
            GetDecryptedPW = dcrptData
        End Function

        Function EncryptData(ByVal inName As String, ByVal outName As String, ByVal desKey As Byte(), ByVal desIV As Byte()) As Boolean

            ' Create the file streams to handle the input and output files.
            Dim fin As New FileStream(inName, FileMode.Open, FileAccess.Read)
            Dim fout As New FileStream(outName, FileMode.OpenOrCreate, FileAccess.Write)
            fout.SetLength(0)

            ' Create variables to help with read and write.
            Dim bin As Byte() = New Byte(4096) {}      'This is intermediate storage for the encryption.
            Dim rdlen As Long = 0                    'This is the total number of bytes written.
            Dim totlen As Long = fin.Length          'This is the total length of the input file.
            Dim len As Integer                       'This is the number of bytes to be processed at one time.
            Dim des As New DESCryptoServiceProvider()
            Dim encStream As New CryptoStream(fout, des.CreateEncryptor(desKey, desIV), CryptoStreamMode.Write)

            ' Read from the input file, then encrypt and write to the output file.
            While rdlen < totlen
                len = fin.Read(bin, 0, 2048)
                encStream.Write(bin, 0, len)
                rdlen = Convert.ToInt32(rdlen + len / des.BlockSize * des.BlockSize)
                Console.WriteLine("Processed {0} bytes, {1} bytes total", len, rdlen)
            End While
            encStream.Close()
            fin.Close()
            EncryptData = True
        End Function

        Function DecryptData(ByVal inName As String, ByVal outName As String, ByVal desKey As Byte(), ByVal desIV As Byte()) As Boolean

            ' Create the file streams to handle the input and output files.
            Dim fin As New FileStream(inName, FileMode.Open, FileAccess.Read)
            Dim fout As New FileStream(outName, FileMode.OpenOrCreate, FileAccess.Write)
            fout.SetLength(0)

            ' Create variables to help with read and write.
            Dim bin As Byte() = New Byte(4096) {}      'This is intermediate storage for the decryption.
            Dim rdlen As Long = 0                    'This is the total number of bytes written.
            Dim totlen As Long = fin.Length          'This is the total length of the input file.
            Dim len As Integer                       'This is the number of bytes to be processed at one time.
            Dim des As New DESCryptoServiceProvider()
            Dim encStream As New CryptoStream(fout, des.CreateDecryptor(desKey, desIV), CryptoStreamMode.Write)

            Console.WriteLine("Encrypting...")

            ' Read from the input file, then decrypt and write to the output file.
            While rdlen < totlen
                len = fin.Read(bin, 0, 2048)
                encStream.Write(bin, 0, len)
                rdlen = Convert.ToInt32(rdlen + len / des.BlockSize * des.BlockSize)
                Console.WriteLine("Processed {0} bytes, {1} bytes total", len, rdlen)
            End While
            encStream.Close()
            fin.Close()
            DecryptData = True
        End Function
    End Class


End Namespace
