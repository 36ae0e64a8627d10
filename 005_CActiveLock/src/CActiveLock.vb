Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.Management
Imports System.Windows.Forms
Imports System.IO
Public Class Win32Wrapper
    'STATE OF CONNECTION
    Public Enum ConnectionStateFlags
        INTERNET_CONNECTION_CONFIGURED = &H40
        INTERNET_CONNECTION_LAN = &H2
        INTERNET_CONNECTION_MODEM = &H1
        INTERNET_CONNECTION_MODEM_BUSY = &H8
        INTERNET_CONNECTION_PROXY = &H4
        INTERNET_CONNECTION_OFFLINE = &H20
        INTERNET_RAS_INSTALLED = &H10
    End Enum
    ''' <summary>
    ''' Declares the WinINet function that writes the current connection flags into lpdwFlags and
    ''' returns whether the system reports an Internet connection; dwReserved is always passed as 0.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean

    ''' <summary>
    ''' The caller's flags variable is filled by reference even when the result is False, so callers
    ''' can still inspect which bits were set.
    ''' </summary>
    Public Shared Function GetConnectedState(ByRef flags As Integer) As Boolean
        ' Description:   Returns whether the computer is connected and fills
        ' flags with the current connection state.
        Dim retval As Boolean = InternetGetConnectedState(flags, 0)
        If retval Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
Public Class CActiveLock

    ''' <summary>
    ''' Both registry fields are shared by AddRegistro and ReadRegistro, and each call reassigns
    ''' them to the current user root, so no key stays open between calls.
    ''' </summary>
    Private tempKey As Microsoft.Win32.RegistryKey
    Private registryObject As RegistryKey = Nothing
    ''' <summary>
    ''' Name of the value written directly under the current user root; its content is one counter
    ''' letter followed by the disk serial, e.g. "F" plus the serial.
    ''' </summary>
    Private Const strSubkey As String = "vifergrp"

    ''' <summary>
    ''' Raised only from wbr_DocumentCompleted_1, after the activation page has loaded and its first
    ''' line is numeric; True means the page answered 1.
    ''' </summary>
    Public Event ResultadoAtivacaoWeb(ByVal blnActive As Boolean)
    Private blnAtivacaoWeb As Boolean
    Dim strPostData As String
    Const strUrl As String = "http://activation.example/verificaativacaoweb.asp?"
    ''' <summary>
    ''' Declared WithEvents so that wbr_DocumentCompleted_1 receives DocumentCompleted through its
    ''' Handles clause; the check is asynchronous, and VerificaAtivacaoWeb returns before any answer
    ''' arrives.
    ''' </summary>
    Private WithEvents wbr As New System.Windows.Forms.WebBrowser
    Private strSerial As String

    ''' <summary>
    ''' Starts the online check and returns at once; the result comes later through
    ''' ResultadoAtivacaoWeb. When there is no connection, nothing is shown and no event is raised.
    ''' </summary>
    Public Sub VerificaAtivacaoWeb()
        '********************************************
        '*  Verificar na Web se o progref esta ativado
        '*********************************************
        Try
            blnAtivacaoWeb = False
            If ExisteConexaoInternet() Then
                strSerial = serialhd()
                ' serialhd can return Nothing, and in Visual Basic a Nothing string compares equal
                ' to "", so a failed serial lookup also ends in the #60000 message.
                If strSerial <> "" Then
                    'Usar pagina .asp
                    'Chamada da pagina ja carrega as informações do programa que esta registrado
                    strPostData = strUrl & "shd=" & strSerial
                    ' Handlers must be attached before Navigate so that they exist when the page
                    ' completes.
                    SuppressScriptErrorsOnly(wbr)
                    wbr.Navigate(strPostData)
                Else
                    MsgBox("Erro:#60000" & vbCrLf & "Entre em contato com o fornecedor e informe o código de erro" & vbCrLf & "Serial não informado", MsgBoxStyle.Information, "Ativação do Progrefv4 OnLine")
                End If
            End If

        Catch ex As Exception
            blnAtivacaoWeb = False
            MsgBox("Erro ao Verificar Ativação online." & vbCrLf & ex.ToString, MsgBoxStyle.Information, "Erro - Ativação Online")
        End Try
    End Sub

    Private Sub SuppressScriptErrorsOnly(ByVal browser As WebBrowser)
        Try
            wbr.ScriptErrorsSuppressed = False
            ' This second DocumentCompleted handler runs alongside wbr_DocumentCompleted_1, which
            ' is attached through the Handles clause.
            AddHandler wbr.DocumentCompleted, AddressOf wbr_DocumentCompleted
        Catch ex As Exception
            MsgBox("Erro: SuppressScriptErrorsOnly" + ex.ToString, MsgBoxStyle.Critical, "Ativação onLine do Progrefv4")
        End Try
    End Sub
    Private Sub wbr_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        ' The page's window object only exists once the document has loaded, which is why the
        ' error handler is attached here and not before navigation.
        AddHandler DirectCast(sender, WebBrowser).Document.Window.Error, AddressOf Window_Error
    End Sub
    Private Sub Window_Error(ByVal sender As Object, ByVal e As HtmlElementErrorEventArgs)
        ' Marking the error as handled keeps the browser from showing its own script error dialog.
        e.Handled = True
    End Sub

    Private Sub wbr_DocumentCompleted_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbr.DocumentCompleted
        '********************************************
        '*  Verificar na Web se o progref esta ativado
        '*********************************************
        Try
            Dim rd As New StreamReader(wbr.DocumentStream)
            Dim ShokUrl As String = ""
            Dim i As Integer
            ' Only the first line of the response body is read, and it is expected to be a bare
            ' integer such as 1 or 0.
            ShokUrl = rd.ReadLine 'Corpo do HTML em urlcode
            rd.Close()
            ' An empty first line raises no event at all, so a listener waiting on
            ' ResultadoAtivacaoWeb gets no answer in that case.
            If ShokUrl <> "" Then
                ' Non-numeric text makes CInt throw; the Catch then shows an error box and no
                ' event is raised.
                i = CInt(ShokUrl)
                If i = 1 Then
                    RaiseEvent ResultadoAtivacaoWeb(True)
                Else
                    RaiseEvent ResultadoAtivacaoWeb(False)
                End If
            End If
        Catch ex As Exception
            MsgBox("Erro durante a Verificação de Ativação  online:" + ex.ToString, MsgBoxStyle.Critical, "Ativação onLine do Progrefv4")
        End Try
    End Sub

    Function AddRegistro(ByVal Valor As String) As Boolean
        '****************************************
        '*Adiciona no registro a Chave de Ativação
        '****************************************
        Try
            registryObject = My.Computer.Registry.CurrentUser
            tempKey = registryObject

            ' Writes the value straight under the current user root rather than into a subkey; an
            ' existing value with the same name is overwritten.
            tempKey.SetValue(strSubkey, Valor)
            tempKey.Close()
            registryObject = Nothing
            AddRegistro = True
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Erro - Write Registro Lock")
            AddRegistro = False
        End Try
    End Function

    Function ReadRegistro() As String
        '*************************************************
        '* Retornar as informações da Chave de Ativação
        '**************************************************
        Try
            ' CurrentUser is a fixed root key, so the Nothing branch below is reached only if that
            ' property returns Nothing.
            registryObject = My.Computer.Registry.CurrentUser
            tempKey = registryObject
            If tempKey Is Nothing Then
                MsgBox("Software não registrado.", MsgBoxStyle.Critical, "Software não registrado.")
                ReadRegistro = "noregistry"
            Else
                ' If the value is missing, GetValue returns Nothing and ToString throws; the Catch
                ' then returns "noread".
                ReadRegistro = Trim(tempKey.GetValue(strSubkey).ToString)
            End If
        Catch ex As Exception
            ReadRegistro = "noread"
        End Try
    End Function

    Private Function ExisteConexaoInternet() As Boolean
        '*******************************************************************
        '* Verificar se a maquina possui conexão com a internet
        '**********************************************************************
        Dim Flags As Integer
        Try
            Dim Message As String
            ' Returns True whenever the API reports a connection, whatever flags are set; the flag
            ' tests below only choose a text for Message.
            If Win32Wrapper.GetConnectedState(Flags) Then  ' Use Flags normally. Use Nothing if not interested

                ' Under Option Strict Off the And result is converted to Boolean, so any nonzero
                ' bit counts as a match. Only the first matching case is taken, in the order LAN,
                ' modem, modem busy, proxy, RAS.
                If Flags And Win32Wrapper.ConnectionStateFlags.INTERNET_CONNECTION_LAN Then
                    Message = "Conexão: LAN..."
                ElseIf Flags And Win32Wrapper.ConnectionStateFlags.INTERNET_CONNECTION_MODEM Then
                    Message = "Conexão: Modem..."
                ElseIf Flags And Win32Wrapper.ConnectionStateFlags.INTERNET_CONNECTION_MODEM_BUSY Then
                    Message = "Conexão: Modem Busy..."
                ElseIf Flags And Win32Wrapper.ConnectionStateFlags.INTERNET_CONNECTION_PROXY Then
                    Message = "Conexão: Proxy..."
                ElseIf Flags And Win32Wrapper.ConnectionStateFlags.INTERNET_RAS_INSTALLED Then
                    Message = "Conexão: Ras Installed..."
                End If
                ExisteConexaoInternet = True
            Else
                Message = "CONEXÃO OFF_LINE"
                ExisteConexaoInternet = False
            End If
        Catch ex As Exception
            MsgBox("Erro ao testar conexão: " & ex.ToString, MsgBoxStyle.OkOnly)
            ExisteConexaoInternet = False
        End Try
    End Function

    ''' <summary>
    ''' Maps a counter letter to its position in a 20 letter alphabet, e.g. "F" gives 0 and "H"
    ''' gives 2; a letter not in the list, or more than one character, gives -1.
    ''' </summary>
    Private Function BuscaInt(ByVal x As String) As Integer
        '***************
        '*Busca um inteiro
        '***************
        Dim c As String = "FGHIJKLMNOPQRSTUVXYZ"
        Return c.IndexOf(x)
    End Function
    ''' <summary>
    ''' The inverse of BuscaInt: 0 gives "F" and 19 gives "Z"; any other index throws.
    ''' </summary>
    Private Function BuscaLetra(ByVal x As Integer) As String
        '*****************
        '*Busca uma letra
        '****************
        Dim c As String = "FGHIJKLMNOPQRSTUVXYZ"
        Return c.Chars(x)
    End Function
    ''' <summary>
    ''' Increments the offline counter stored as the first letter of the registry value and returns
    ''' the new count. For example, "H" plus the serial becomes "I" plus the serial and the method
    ''' returns 3. "Z" gives 20, BuscaLetra(20) throws, and the method returns 100. An empty value
    ''' makes Chars(0) throw, which also returns 100.
    ''' </summary>
    Private Function ExeOffConexao() As Integer
        '********************************************
        'DePois de 20 vezes nao permite iniciar o sistema
        '********************************************
        Try
            Dim n As String = ReadRegistro()
            Dim i As Integer
            ' An unknown first letter gives -1, so the counter restarts at 0 and "F" is written.
            i = BuscaInt(n.Chars(0))
            n = Microsoft.VisualBasic.Mid(n, 2)
            i = i + 1
            AddRegistro(BuscaLetra(i) + n)
            Return i
        Catch ex As Exception
            Return 100 'Se der erro retorna muitas vezes true para obrigar o registro
        End Try

    End Function
    ''' <summary>
    ''' After a successful connection test, rewrites the value as "F" plus the current disk serial,
    ''' but only when the counter is above zero. A value that already starts with "F", or whose
    ''' first letter is unknown (-1), is left unchanged.
    ''' </summary>
    Private Sub ZeraOffConexao()
        Try
            Dim n As String = ReadRegistro()
            Dim i As Integer
            i = BuscaInt(n.Chars(0))
            If i > 0 Then
                AddRegistro("F" & serialhd)
            End If
        Catch ex As Exception
            MsgBox("Erro ao tentar reset conexão modo offLine" & vbCrLf & ex.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Drops the counter letter and compares the rest with the serial of the current disk, so the
    ''' stored value only counts as a registration on the machine whose serial it holds.
    ''' </summary>
    Private Function VerificaRegistro() As Boolean
        Dim i As String = ReadRegistro()
        i = Microsoft.VisualBasic.Mid(i, 2)
        If i = serialhd() Then
            VerificaRegistro = True
        Else
            VerificaRegistro = False
        End If
    End Function
    Function ProgrefAtivado() As Integer
        '************************************************
        '* 0 = Programa não ativado, não esta registrado
        '* 1 = Progref ativado, esta registrado e liberado
        '* 2 = Maquina sem acesso a internet, maquina desligada
        '*     do acesso a internet não sera liberada por 20 vezes
        '*     pois o registro tentara ser validade via net
        '*************************************************
        Try
            ' Offline, each start raises the counter by one. Counts up to 19 only show a warning.
            ' After "Z" the counter update throws and returns 100, which is above 20, so the
            ' method returns 2.
            If ExisteConexaoInternet() = False Then
                If ExeOffConexao() > 20 Then
                    MsgBox("Registro do software." & vbCrLf & "Habilite a conexão com a Internet e reinicie o software.", MsgBoxStyle.Critical, ".:: Acesso a Internet ::.")
                    Return 2
                Else
                    MsgBox("AVISO!" & vbCrLf & "Você esta executando o software sem uma conexão com a internet." & vbCrLf & "O funcionamento do software irá ocorrer normalmente." & vbCrLf & "Caso execute algumas vezes o software sem uma conexão ele será bloqueado.", MsgBoxStyle.Information, ".:: Acesso a Internet ::.")

                End If
            Else
                'qndo ok reseta num de vezes sem acesso a internet
                ZeraOffConexao()
            End If

            'verifica se o serial foi inserido
            If VerificaRegistro() = True Then
                Return 1
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("Erro na verficação da chave de ativação do Progrefv4" & vbCrLf & ex.ToString, MsgBoxStyle.OkOnly)
            Return 0
        End Try

    End Function
    Function serialhd() As String
        '*******************************************************************
        '* Verficar por numero serial da maquina onde ele esta instalado o software
        '**********************************************************************
        Dim requete As ManagementObjectSearcher
        Dim requete2 As ManagementObjectSearcher
        Dim objetManagement As ManagementObject

        Dim C As ManagementObject
        Dim infosDisque As New DonneesDisque
        Try
            ' Takes the first physical medium whose serial is not empty after trimming. Its Tag,
            ' such as \\.\PHYSICALDRIVE0, loses its first four characters with Mid from 5, and the
            ' backslashes are doubled in the WQL literal to look up the matching Win32_DiskDrive.
            requete = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PhysicalMedia")
            For Each objetManagement In requete.Get()
                infosDisque.DeviceID = objetManagement("Tag")
                infosDisque.NumeroSerie = Trim(objetManagement("SerialNumber"))
                If infosDisque.NumeroSerie <> String.Empty Then
                    requete2 = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_DiskDrive WHERE DeviceID='\\\\.\\" & Microsoft.VisualBasic.Mid$(infosDisque.DeviceID, 5) & "'")
                    For Each C In requete2.Get()
                        ' Model and interface type are filled in but not returned; only
                        ' NumeroSerie leaves the method.
                        infosDisque.Modele = C("Model")
                        infosDisque.Type = C("InterfaceType")
                    Next
                    Exit For
                End If
            Next

            ' When no medium is found, NumeroSerie was never assigned and Nothing is returned.
            ' When every medium has a blank serial, the trimmed empty string from the last one is
            ' returned.
            Return infosDisque.NumeroSerie
        Catch ex As Exception
            MsgBox("Erro ao TENTAR registrar o SOFTWARE" & vbCrLf & "Entre em contato com o fabricante informando o código: Read88hd" & vbCrLf & ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Holds the values read from WMI for the disk chosen in serialhd.
    ''' </summary>
    Private Class DonneesDisque
        Public DeviceID As String
        Public NumeroSerie As String
        Public Modele As String
        Public Type As String
    End Class

End Class
