Imports System.Security.Cryptography
Imports PhotoStamper
Imports Xunit

''' <summary>
''' 003's trial reminders and the personal code that registration shows; nothing here decides a trial.
''' </summary>
Public Class TrialTests
    Implements IDisposable

    ''' <summary>
    ''' The main window is constructed so that its title can be compared with the trial window's.
    ''' </summary>
    Private ReadOnly window As New PhotoStamper.PhotoStamper()

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    <Fact>
    Public Sub PersonalCodeReadsBackAndRejectsAChangedCode()
        Dim code As String = RegAPI.getPersonalCode()
        Dim expected As New RegAPI.Longs()
        Dim read As RegAPI.Longs = RegAPI.reversePersonalCode(code)
        ' Reading the code back gives the same values as a newly constructed Longs; wV is widened
        ' with CLng so the array has one element type.
        Assert.Equal({expected.fD, expected.pD, expected.wD, CLng(expected.wV)}, {read.fD, read.pD, read.wD, CLng(read.wV)})
        Assert.Equal(expected.cN, read.cN)

        Dim last As Char = code(code.Length - 1)
        ' Changing only the last character, W to L and anything else to W, must make reading the
        ' code throw.
        Dim changed As String = code.Substring(0, code.Length - 1) & If(last = "W"c, "L"c, "W"c)
        Assert.Throws(Of CryptographicException)(Function() RegAPI.reversePersonalCode(changed))
    End Sub

    <Fact>
    Public Sub TrialRemindersShowTheDaysLeftOrExpired()
        ' With 5 days left both reminders can be cancelled; with -1 the text says expired and
        ' neither can.
        Using trial As New TrialWindow(5), reminder As New AboutBox(5)
            Assert.Contains("5 days", trial.Label1.Text)
            Assert.True(trial.Cancel_Button.Enabled)
            Assert.True(reminder.Cancel_Button.Enabled)
            Assert.Equal(window.Text, trial.Text)
        End Using
        Using trial As New TrialWindow(-1), reminder As New AboutBox(-1)
            Assert.Contains("expired", trial.Label1.Text)
            Assert.False(trial.Cancel_Button.Enabled)
            Assert.False(reminder.Cancel_Button.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationShowsTheCodeAndKeepsNameAndKeyInTheRegistry()
        ' The registration key is removed before the test and again in Finally, so the window sees
        ' only the name written here and nothing outlives the test.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(RegAPI.machineRegKey, False)
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegAPI.machineRegKey).SetValue("Name", "Ann")
        Try
            Using registration As New RegistrationWindow(False)
                registration.Show()
                Assert.Equal("Ann", registration.TextBoxUserName.Text)
                Assert.Equal(RegAPI.getPersonalCode(), registration.TextBoxPersonalCode.Text)
                registration.TextBoxProductKey.Text = "ABC-DEF"
                ' Closing with Yes as the result stores the entered product key as the Key value.
                registration.DialogResult = DialogResult.Yes
                registration.Close()
            End Using
            Assert.Equal("ABC-DEF", Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegAPI.machineRegKey).GetValue("Key"))
        Finally
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(RegAPI.machineRegKey, False)
        End Try
    End Sub

End Class
