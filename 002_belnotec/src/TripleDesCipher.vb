Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public NotInheritable Class TripleDesCipher
   
   ''' <summary>
   ''' Store a secret key for the encryption.
   ''' </summary>
   Private mbytKey() As Byte = {&H1, &H2, &H3, &H4, _
                                &H5, &H6, &H7, &H8, _
                                &H9, &HA, &HB, &HC, _
                                &HD, &HE, &HF, &H10, _
                                &H11, &H12, &H13, &H14, _
                                &H15, &H16, &H17, &H18}
   
   ''' <summary>
   ''' Store an initialization vector.
   ''' </summary>
   Private mbytIV() As Byte = {&H41, &H6E, &H44, &H1A, _
                               &H45, &HB2, &HC8, &HDB}

   
   ''' <summary>
   ''' Receives the string and encrypts it. The return value is an encrypted stream.
   ''' </summary>
   ''' <param name="msg">A string to be encrypted.</param>
   Public Function Encrypt(ByVal msg As String) As Byte()
      Dim memStream As MemoryStream
      Dim cryptStream As CryptoStream
      Dim descsp As TripleDESCryptoServiceProvider
      Dim encryptor As ICryptoTransform
      Dim bytIn() As Byte
      Dim byteOut() As Byte
      
      Dim conv As New System.Text.UTF8Encoding()
      
      bytIn = conv.GetBytes(msg)
      descsp = New TripleDESCryptoServiceProvider

      encryptor = descsp.CreateEncryptor(mbytKey, mbytIV)
      memStream = New MemoryStream
      cryptStream = New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)

      cryptStream.Write(bytIn, 0, bytIn.Length)
      cryptStream.FlushFinalBlock()

      memStream.Position = 0
      ReDim byteOut(CInt(memStream.Length - 1))
      memStream.Read(byteOut, 0, CInt(memStream.Length))

      cryptStream.Close()
      Return byteOut
   End Function
   
   ''' <summary>
   ''' Make the encrypted stream into a readable string.
   ''' </summary>
   ''' <param name="bytIn">An encrypted stream.</param>
   Public Overloads Function Decrypt(ByVal bytIn() As Byte) As String
      Dim memStream As MemoryStream
      Dim cryptStream As CryptoStream
      Dim descsp As TripleDESCryptoServiceProvider
      Dim decryptor As ICryptoTransform
      Dim byteOut() As Byte
      Dim conv As New System.Text.UTF8Encoding()

      descsp = New TripleDESCryptoServiceProvider
      decryptor = descsp.CreateDecryptor(mbytKey, mbytIV)
      memStream = New MemoryStream
      cryptStream = New CryptoStream(memStream, decryptor, CryptoStreamMode.Write)
      cryptStream.Write(bytIn, 0, bytIn.Length)
      cryptStream.FlushFinalBlock()		
      memStream.Position = 0
      ReDim byteOut(CInt(memStream.Length - 1))
      memStream.Read(byteOut, 0, CInt(memStream.Length))

      cryptStream.Close()
      Return conv.GetString(byteOut)
   End Function
End Class
