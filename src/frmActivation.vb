' Gates the main form behind an activation key stored as a number in key.key beside the
' executable. On load, a stored key that SecurityManager.CheckKey accepts opens frmMain. The form
' also lists IP-enabled network adapters, and each selection shows SecurityManager.GetSerial's
' serial in txtSerial. A typed key is parsed as a Long and checked, and on success it is written
' to key.key so later loads find it. The demo button opens frmMain in demo mode instead.
Imports System.Management

Public Class frmActivation

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim securityManager As New SecurityManager()
        ' tryReadKey yields 0 when the file is missing or its first line is not a number, so
        ' CheckKey then judges 0.
        If (securityManager.CheckKey(tryReadKey())) Then
            ' only proceed, when the key is valid
            frmMain.Show()
            Me.Close()
        End If
        Dim mac As String, query_Result As ManagementObjectCollection
        Dim MC As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim MO As ManagementObject
        mac = ""
        query_Result = MC.GetInstances
        For Each MO In query_Result
            If (MO.Item("IPEnabled")) Then
                cmbNetworkcards.Items.Add(MO.Item("Caption").ToString())
            End If
        Next
        MC.Dispose()
        If (cmbNetworkcards.Items.Count > 0) Then
            ' Selecting the first entry raises SelectedValueChanged, which fills txtSerial; with
            ' no IP-enabled adapter the list stays empty and no serial appears.
            cmbNetworkcards.SelectedIndex = 0
        End If
    End Sub

    ' will see if there is a key ... and will try to read it (if exists)
    Private Function tryReadKey() As Long
        Dim Key As Long = 0

        Dim filename As String = Application.StartupPath & "\key.key"
        If IO.File.Exists(filename) Then
            Dim r As New IO.StreamReader(filename, System.Text.Encoding.GetEncoding("utf-8"))
            Long.TryParse(r.ReadLine(), Key)
            r.Close()
        Else
            ' file not found ...
        End If

        Return Key

    End Function

    ' save the key into the keyfile
    Private Sub saveKey(key As Long)
        Dim keyValue As Long = 0

        Dim filename As String = Application.StartupPath & "\key.key"

        Try
            ' Append is False, so an earlier key is replaced; the key is written as decimal text
            ' without a byte order mark, and a failed write is ignored.
            Using MyStream As New System.IO.StreamWriter(filename, False, New System.Text.UTF8Encoding(False))
                MyStream.Write(key)
                MyStream.Close()
            End Using
        Catch EX As Exception
            ' Error
        End Try

    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        ' key available?
        Dim activationKey As Long
        If Not Long.TryParse(txtKey.Text, activationKey) Then
            MsgBox("Invalid activation key!", MsgBoxStyle.Critical)
            Return
        End If

        ' try check the key
        Dim securityManager As New SecurityManager()
        If (securityManager.CheckKey(activationKey)) Then
            ' success - save key and start
            MsgBox("Activation was successful!", MsgBoxStyle.Information)
            saveKey(activationKey)
            frmMain.Show()
            Me.Close()
        Else
            ' error!
            MsgBox("Activation was unsuccessful!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub btnDemo_Click(sender As Object, e As EventArgs) Handles btnDemo.Click
        ' start demo version
        frmMain.Show()
        frmMain.demoVersion()
        Me.Close()
    End Sub

    Private Sub cmbNetworkcards_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNetworkcards.SelectedValueChanged

        ' on mac adress changed > update serial key
        Dim securityManager As New SecurityManager()
        ' GetSerial receives the adapter's Caption text as listed.
        txtSerial.Text = securityManager.GetSerial(cmbNetworkcards.SelectedItem.ToString())

    End Sub

    Private Sub cmbNetworkcards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNetworkcards.SelectedIndexChanged

    End Sub
End Class
