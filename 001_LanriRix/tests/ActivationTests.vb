Imports System.IO

Public Class ActivationTests

    <Fact>
    Public Sub SaveWritesTheUserThatTheStartReadsBackAndTheCheckRefuses()
        UserName = "Jane Tester"
        UserCode = "12345"
        Try
            ' CheckActivation opens frmCREATEUSER, which FormRunner fills with UserName and
            ' UserCode and saves; the test expects the code to be refused, so GetOut ends at 1.
            RunOnUiThread(AddressOf CheckActivation)
            Assert.Equal(1, GetOut)

            ' READUSER rereads what Save wrote: line one into License, line two through Val into
            ' UserTypedCode.
            READUSER()
            Assert.Equal("Jane Tester", License)
            Assert.Equal(12345, UserTypedCode)
        Finally
            ' Deleting the file lets the next test's check start with no stored user.
            File.Delete(UserFile)
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyCodeIsRefusedEvenForANameThatSaveTreatsSpecially()
        UserName = "Harlow"
        UserCode = ""
        Try
            RunOnUiThread(AddressOf CheckActivation)
            Assert.Equal(1, GetOut)
        Finally
            File.Delete(UserFile)
        End Try
    End Sub

End Class
