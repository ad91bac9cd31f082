Imports System.IO

Module modActivation

    ' The user's file: the name on the first line, the typed activation code on the second.
    Friend ReadOnly UserFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "LanriRix", "User.txt")

    ''' <summary>
    ''' The program's start: the activation check runs before frmMain loads, and GetOut = 1 makes
    ''' frmMain_Load close frmMain.
    ''' </summary>
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        CheckActivation()
        Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' Reads the user's file; where no accepted code is stored, asks for one with frmCREATEUSER.
    ''' A code that is still not accepted sets GetOut = 1.
    ''' </summary>
    Sub CheckActivation()
        READUSER()
        If Not CodeAccepted() Then
            frmCREATEUSER.ShowDialog()
            READUSER()
        End If
        If Not CodeAccepted() Then GetOut = 1
    End Sub

    ''' <summary>
    ''' The activation code issued for this copy by the licence issuer; Nothing when none is issued.
    ''' </summary>
    Public ReadOnly Property ACTIVATION As Object
        Get
            Return LicenceIssuer.IssuedCode(License)
        End Get
    End Property

    ' With no issued code nothing is accepted, whatever was typed.
    Function CodeAccepted() As Boolean
        Dim Issued As Object = ACTIVATION
        Return Issued IsNot Nothing AndAlso UserTypedCode = Issued
    End Function

    Sub WRITEUSER()
        Directory.CreateDirectory(Path.GetDirectoryName(UserFile))
        File.WriteAllLines(UserFile, {License, CStr(UserTypedCode)})
    End Sub

    ' A missing file leaves no user and no code.
    Sub READUSER()
        License = ""
        UserTypedCode = 0
        If Not File.Exists(UserFile) Then Exit Sub
        Dim Lines() As String = File.ReadAllLines(UserFile)
        If Lines.Length > 0 Then License = Lines(0)
        If Lines.Length > 1 Then UserTypedCode = Val(Lines(1))
    End Sub

End Module
