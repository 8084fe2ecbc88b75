''' <summary>
''' Licentie gegevens. Een code is de Base64 tekst van de AES-versleutelde licentietekst:
''' "RL" of "RR", de datum als dd.MM.yyyy en "True" voor een evaluatie licentie.
''' </summary>
Module ALgemeen
    Public Licentie_Code As String = String.Empty
    Public Temp_Licentie As String = String.Empty
    Public Licentie_Evaluatie As Boolean
    Public Licentie_Datum As Date

    Private ReadOnly Sleutel As Byte() = System.Text.Encoding.ASCII.GetBytes("Zr.TelveNor-2011")
    Private ReadOnly Vector As Byte() = System.Text.Encoding.ASCII.GetBytes("ZalraRenLicentie")

    ''' <summary>Maakt een nieuwe evaluatie code van vandaag.</summary>
    Public Function Encryption() As String
        Dim tekst As Byte() = System.Text.Encoding.UTF8.GetBytes("RL" & Today.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture) & "True")
        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create(),
              codeerder As System.Security.Cryptography.ICryptoTransform = aes.CreateEncryptor(Sleutel, Vector)
            Return Convert.ToBase64String(codeerder.TransformFinalBlock(tekst, 0, tekst.Length))
        End Using
    End Function

    ''' <summary>Geeft de licentietekst van een code; een code die Encryption niet maakte geeft een fout.</summary>
    Public Function Decryption(ByVal code As String) As String
        Dim data As Byte() = Convert.FromBase64String(code)
        Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create(),
              decodeerder As System.Security.Cryptography.ICryptoTransform = aes.CreateDecryptor(Sleutel, Vector)
            Return System.Text.Encoding.UTF8.GetString(decodeerder.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function
End Module
