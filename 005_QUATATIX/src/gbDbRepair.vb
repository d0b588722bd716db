Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.Common.Common

Public Class gbDbRepair
    ''' <summary>
    ''' E and G hash the UTF-8 bytes of this concatenated constant into their shared cipher key.
    ''' Changing it makes any value already stored in the registry undecryptable.
    ''' </summary>
    Private Const CVersion As String = "V" & Chr(64) & "V" & "_" & "S17"

    ''' <summary>
    ''' Holds the licence fields kept in DBRT. SL stores A, B, D, E and F and CL reads them back. C
    ''' is never stored, and CL tests G before loading anything.
    ''' </summary>
    Structure H
        Friend A As String
        Friend B As String
        Friend C As String
        Friend D As Date
        Friend E As Date
        Friend F As String
        Friend G As String
    End Structure

    Public DBRT As New H

    ''' <summary>
    ''' A and B start with these defaults. They keep them until CL loads stored values; D and E stay
    ''' at the Date default until then.
    ''' </summary>
    Public Sub New()
        DBRT.A = "Not registered"
        DBRT.B = "Trial Version"
    End Sub

    Public Function RepairCurrentDB(X) As Object
        Return ""
    End Function

    Public Function Fixdb(X) As Object
        Return ""
    End Function

    Public Function TranDb(X) As Object
        Return ""
    End Function

    Public Function AddUser(X) As Object
        Return ""
    End Function

    Public Function DeleteUser(X) As Object
        Return ""
    End Function

    Public Function FlashDB(X) As Object
        Return ""
    End Function

    ''' <summary>
    ''' Opens the CurrentVersion key for writing and creates or opens its VKT subkey under
    ''' HKEY_LOCAL_MACHINE, which normally needs elevated rights. Each field is stored as E's Base64
    ''' text, and D and E are turned into strings first. Any empty field makes E throw before the
    ''' remaining values are written.
    ''' </summary>
    Public Function SL() As Object
        Dim key As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion", True)
        key = key.CreateSubKey("VKT")
        key.SetValue("A", E(DBRT.A), RegistryValueKind.String)
        key.SetValue("B", E(DBRT.B), RegistryValueKind.String)
        key.SetValue("D", E(DBRT.D), RegistryValueKind.String)
        key.SetValue("E", E(DBRT.E), RegistryValueKind.String)
        key.SetValue("F", E(DBRT.F), RegistryValueKind.String)
        Return Nothing


    End Function

    ''' <summary>
    ''' Returns False without touching the registry unless DBRT.G equals the expected marker, and
    ''' False when VKT is absent. Otherwise it decrypts each stored value into DBRT, and D and E are
    ''' converted back from text to Date. A missing value reads as "", so G throws gbException.
    ''' </summary>
    Public Function CL(ByRef X As H) As Boolean
        Try

            If DBRT.G = "Vd@Vt_Sp020212" Then

                Dim key As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\VKT", False)


                If Not IsNothing(key) Then
                    DBRT.A = G(key.GetValue("A", ""))
                    DBRT.B = G(key.GetValue("B", ""))
                    DBRT.D = G(key.GetValue("D", ""))
                    DBRT.E = G(key.GetValue("E", ""))
                    DBRT.F = G(key.GetValue("F", ""))
                Else
                    Return False
                End If
                Return True


            Else
                Return False
            End If

        Catch ex As gbException
            ' End terminates the whole application right after the message, so a missing licence
            ' value never returns to the caller.
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
            End
        End Try


    End Function

    Public Function A() As String
        Return ("")
    End Function

    Public Function B() As String
        Return ("")
    End Function

    Public Function C() As String
        Return ("")
    End Function

    Public Function D() As String
        Return ("")
    End Function

    ''' <summary>
    ''' The key is the 16-byte MD5 digest of CVersion, used as a two-key Triple DES key in ECB mode.
    ''' PKCS7 pads to whole 8-byte blocks, so "Trial Version" (13 bytes) becomes 16 cipher bytes and
    ''' 24 Base64 characters. An empty input is rejected before any crypto objects are made.
    ''' </summary>
    Public Function E(ByVal S As String) As String
        If S = "" Then Throw New gbException("Invalid license file! Contact QUATATIX Support.", 0)

        Dim MD As MD5CryptoServiceProvider
        Dim TD As TripleDESCryptoServiceProvider
        Dim Key() As Byte
        Dim Data() As Byte
        Dim utfData As UTF8Encoding = New UTF8Encoding
        MD = New MD5CryptoServiceProvider
        Key = MD.ComputeHash(utfData.GetBytes(CVersion))
        TD = New TripleDESCryptoServiceProvider
        TD.Key = Key
        TD.Mode = CipherMode.ECB
        TD.Padding = PaddingMode.PKCS7
        Dim CipherM() As Byte = utfData.GetBytes(S)
        Try
            Dim ct As ICryptoTransform
            ct = TD.CreateEncryptor
            Data = ct.TransformFinalBlock(CipherM, 0, CipherM.Length)
        Finally
            ' In Finally, so key material is cleared even if the transform throws.
            TD.Clear()
            MD.Clear()
        End Try
        Return Convert.ToBase64String(Data)
    End Function

    ''' <summary>
    ''' The inverse of E, using the same derived key, mode and padding. Text that is not valid
    ''' Base64 raises FormatException, and text not produced with this key raises
    ''' CryptographicException. Neither of these is a gbException.
    ''' </summary>
    Public Function G(ByVal s As String) As String

        If s = "" Then Throw New gbException("Invalid license file! Contact QUATATIX Support.", 0)

        If s = "" Then Return ""
        Dim MD As MD5CryptoServiceProvider
        Dim TD As TripleDESCryptoServiceProvider
        Dim Key() As Byte
        Dim Data() As Byte
        Dim utfData As UTF8Encoding = New UTF8Encoding
        MD = New MD5CryptoServiceProvider
        Key = MD.ComputeHash(utfData.GetBytes(CVersion))
        TD = New TripleDESCryptoServiceProvider
        TD.Key = Key
        TD.Mode = CipherMode.ECB
        TD.Padding = PaddingMode.PKCS7
        Dim CipherM() As Byte = Convert.FromBase64String(s)
        Try
            Dim ct As ICryptoTransform
            ct = TD.CreateDecryptor
            Data = ct.TransformFinalBlock(CipherM, 0, CipherM.Length)
        Finally
            TD.Clear()
            MD.Clear()
        End Try
        Return utfData.GetString(Data)
    End Function

End Class
