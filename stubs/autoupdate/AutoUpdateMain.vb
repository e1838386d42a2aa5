' Plain stand-in for the vendor's autoupdate.exe (not the vendor's program).
' Usage: autoupdate.exe "<update folder>" "<install folder>" ["<program to start>"]
' Copies every file of the update folder into the install folder,
' overwriting; the program that started it may still be exiting, so each file is retried
' for a while. Then starts the program (under Mono a managed .exe is run with mono).
' The program joins paths with "\", so on a platform whose separator is not "\" every "\"
' is turned into that separator here (without MONO_IOMAP=all, Mono neither opens nor starts
' such a path).
Option Strict On
Option Explicit On

Imports System.IO

Module AutoUpdateMain
    Private Const Attempts As Integer = 40
    Private Const PauseMs As Integer = 250

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: autoupdate.exe ""<update folder>"" ""<install folder>"" [""<program to start>""]")
            Return 2
        End If
        Dim source As String = LocalPath(args(0))
        Dim target As String = LocalPath(args(1))
        Dim startExe As String = If(args.Length > 2, LocalPath(args(2)), String.Empty)

        Dim failed As Integer = 0
        Try
            If Not Directory.Exists(source) Then
                Console.Error.WriteLine("autoupdate: update folder not found: " & source)
                failed += 1
            Else
                Directory.CreateDirectory(target)
                failed += CopyFolder(source, target)
            End If
        Catch ex As Exception
            Console.Error.WriteLine("autoupdate: " & ex.ToString())
            failed += 1
        End Try

        If startExe <> String.Empty Then
            Try
                Dim psi As New ProcessStartInfo(startExe) With {
                    .UseShellExecute = False,
                    .WorkingDirectory = If(Path.GetDirectoryName(startExe), target)
                }
                Dim p As Process = Process.Start(psi)
                Console.WriteLine("autoupdate: started " & startExe & If(p IsNot Nothing, " (pid " & p.Id & ")", ""))
            Catch ex As Exception
                Console.Error.WriteLine("autoupdate: could not start " & startExe & ": " & ex.Message)
                failed += 1
            End Try
        End If
        Return If(failed = 0, 0, 1)
    End Function

    ''' <summary>Turns "\" into the platform's separator where that is not "\", and drops stray quotes.</summary>
    Private Function LocalPath(p As String) As String
        Dim s As String = p.Trim().Trim(""""c)
        If Path.DirectorySeparatorChar <> "\"c Then s = s.Replace("\"c, Path.DirectorySeparatorChar)
        Return s
    End Function

    ''' <summary>Copies the files of source into target; returns the number of files that could not be copied.</summary>
    Private Function CopyFolder(source As String, target As String) As Integer
        Dim failed As Integer = 0
        For Each f As String In Directory.GetFiles(source)
            If Not CopyWithRetry(f, Path.Combine(target, Path.GetFileName(f))) Then failed += 1
        Next
        Return failed
    End Function

    ''' <summary>
    ''' Copies to a temporary name beside the destination, then replaces the destination. Replacing
    ''' (rather than rewriting in place) leaves a still running old exe untouched on Unix; on Windows
    ''' deleting a running exe fails, and the retry waits until it has ended.
    ''' </summary>
    Private Function CopyWithRetry(src As String, dest As String) As Boolean
        Dim tmp As String = dest & ".autoupdate-new"
        Dim lastError As Exception = Nothing
        For i As Integer = 1 To Attempts
            Try
                File.Copy(src, tmp, True)
                If File.Exists(dest) Then
                    File.SetAttributes(dest, FileAttributes.Normal)
                    File.Delete(dest)
                End If
                File.Move(tmp, dest)
                Console.WriteLine("autoupdate: copied " & Path.GetFileName(src))
                Return True
            Catch ex As Exception
                lastError = ex
                Threading.Thread.Sleep(PauseMs)
            End Try
        Next
        Try
            If File.Exists(tmp) Then File.Delete(tmp)
        Catch
        End Try
        Console.Error.WriteLine("autoupdate: could not copy " & src & " to " & dest & ": " & If(lastError IsNot Nothing, lastError.Message, ""))
        Return False
    End Function
End Module
