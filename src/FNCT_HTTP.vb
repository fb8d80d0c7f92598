Imports System.Net.Http
Imports System.IO

Module FNCT_HTTP

    'the shared HTTP client used for HTTP requests
    Public http_client As HttpClient

    'check that the file exists in the server
    Public Function HTTP_File_Ck(filename As String) As Short
        Dim ret_val As Short = 0

        'issue the http request to determine whether the file exists in the web directory
        Dim http_msg As New HttpRequestMessage(HttpMethod.Head, filename)
        Try
            Dim result As HttpResponseMessage = http_client.SendAsync(http_msg).Result
            If Not result.IsSuccessStatusCode() Then
                ret_val = -1
            End If
            result.Dispose()
        Catch Ex As Exception
            ret_val = -2
        End Try

        Return ret_val

    End Function

    'create the HTTP client connection used for the routines below
    Public Sub Initialize_HTTP_Client()

        'create a  http connector object to be used from this point forward
        http_client = New HttpClient

        'set the default timeout at 60 seconds
        http_client.Timeout = TimeSpan.FromSeconds(60.0)

        'add the default header requests to the client
        'will identify the application to the web site
        'will also provide the version number so the php subroutine can decide what to send back
        http_client.DefaultRequestHeaders.Add("pid", "gc60")
        http_client.DefaultRequestHeaders.Add("verno", lic_verno)

    End Sub

    Public Sub Dispose_HTTP_Client()

        'clean up items
        http_client.Dispose()

    End Sub

    Public Async Function Ck_Prop_Update(Optional verbose As Short = 0) As Task(Of Long)

        Dim ret_val As Long

        'initialize variables
        Dim property_chk As Long = 0
        Dim chk_err As Long = 0

        Dim update_chk As Short = 0
        Dim file_name As String = "prop_ask.zip"
        Dim file_over As String = "prop_over.zip"
        Dim prop_dir As String = PROP_PATH
        Dim http_path As String = WWW_PATH & update_path & "properties/"

        'check if the property file has been modified
        property_chk = Await (Ck_HTTP_Date(http_path & file_name))
        If property_chk > 0 Then update_chk += 1
        If property_chk < 0 Then chk_err = property_chk

        'check if the property override file has been modified
        property_chk = Await (Ck_HTTP_Date(http_path & file_over))
        If property_chk > 0 Then update_chk += 2
        If property_chk < 0 Then chk_err = property_chk

        If update_chk > 0 Then

            'messagebox and ask if they want to update
            If MsgBox("An Update For The Property Tables Is Available - This Will Overwrite The Default Property Tables, Including Any Changes You Have Made - Update Now...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") = MsgBoxResult.Yes Then

                Select Case update_chk

                    Case 1
                        'update the "fractions.prp" file to the newest version
                        property_chk = Await (Prop_File_Update(http_path, prop_dir, file_name, 1))

                    Case 2
                        'update the "fractions_ovride.prp" file to the newest version
                        property_chk = Await (Prop_File_Update(http_path, prop_dir, file_over))

                    Case 3
                        'update the "fractions_ovride.prp" file to the newest version
                        ret_val = Await (Prop_File_Update(http_path, prop_dir, file_over))

                        'update the "fractions.prp" file to the newest version
                        property_chk = Await (Prop_File_Update(http_path, prop_dir, file_name, 1))
                        If ret_val < 0 OrElse property_chk < 0 Then
                            property_chk = Math.Min(ret_val, property_chk)
                        Else
                            property_chk += ret_val
                        End If

                End Select

            Else

                property_chk = verbose

            End If

        Else
            property_chk = 0

        End If

        'set the return value
        If property_chk = 0 AndAlso chk_err < 0 Then property_chk = chk_err
        ret_val = property_chk

        'Verbose...
        If ret_val < 0 Then
            MsgBox("An Error Occurred During The Update Process - Try Again Later.", MsgBoxStyle.Critical, "LantaNia Error...")
        ElseIf ret_val = 0 Then
            MsgBox("Your Files Are Up To Date.", MsgBoxStyle.Information, "LantaNia Message...")
            If update_chk > 0 Then last_update = Now.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        Else
            'Not all Of the files were updated
            MsgBox("Not All Files Were Updated - Try Again Later.", MsgBoxStyle.Information, "LantaNia Message...")
        End If

        Return property_chk

    End Function

    Public Async Function Get_Prop_Update(http_path As String, prop_path As String, file_name As String) As Task(Of Short)

        Dim return_value As Short = 0

        Dim wait_val As Short = -1

        'update the file
        Call Set_App_Wait(wait_val)

        Try
            Using GetThisFile As HttpResponseMessage = http_client.GetAsync(http_path & file_name).Result()
                Using NewFile As New FileStream(prop_path & file_name, IO.FileMode.Create, IO.FileAccess.Write)
                    Await GetThisFile.Content.CopyToAsync(NewFile)
                    return_value = 1
                End Using
            End Using
        Catch ex As Exception
            'Set the return status as Error...
            return_value = 0
        End Try

        Call Set_App_Wait(0)

        Return return_value

    End Function

    Public Async Function Prop_File_Update(http_path As String, prop_path As String, file_name As String, Optional ask_ok As Short = 0) As Task(Of Short)

        'prepare the data to be manipulated
        Dim zip_part1 As Short = 0
        Dim hdfn_set As Short = 0

        'Return Value Set-Up
        '>0-Complete
        'OTHER-Error

        'get the updated file
        zip_part1 = Await (Get_Prop_Update(http_path, prop_path, file_name))

        'Only if the first part of the file return is successful will the next step be taken...
        If zip_part1 Then

            Try

                'open the downloaded archive
                Using archive As Compression.ZipArchive = Compression.ZipFile.Open(prop_path & file_name, Compression.ZipArchiveMode.Read)

                    For Each entry As Compression.ZipArchiveEntry In archive.Entries

                        'extract each entry of the zipped archive to the property location
                        If ask_ok Then
                            If File.Exists(prop_path & entry.Name) Then
                                If MsgBox("Do You Wish To Overwrite The " & entry.Name & " Property Table File...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") <> MsgBoxResult.Yes Then hdfn_set += 1 : GoTo NextItem
                            End If
                        End If

                        Using entrystream As IO.Stream = entry.Open
                            Using filestream As New FileStream(prop_path & entry.Name, FileMode.Create, FileAccess.Write)
                                entrystream.CopyTo(filestream)
                            End Using
                        End Using
NextItem:
                    Next

                End Using

                'delete the file that was downloaded (this will remove the downloaded compressed file)
                File.Delete(prop_path & file_name)

                'assign the return value
                zip_part1 = hdfn_set

            Catch ex As Exception
                zip_part1 = -1
            End Try

        Else
            zip_part1 = -1
        End If

        'return the value
        Return zip_part1

    End Function

    'determine whether the file on the web is newer than the last recorded update
    Public Async Function Ck_HTTP_Date(file_path As String) As Task(Of Long)

        'prepare the data to be manipulated
        Dim ret_val As Long = 0
        Dim loc_date As Long = 0

        'initialize variables
        Dim my_date As String = "" 'stores the local date for the file
        Dim http_date As String = "" 'stores the web date of the file

        'issue the http request to find out what the response state is for the file
        Dim http_msg As New HttpRequestMessage(HttpMethod.Head, file_path)

        'set the my_date entry to be the last update date
        my_date = last_update

        Dim json_response As HttpResponseMessage

        Try
            'initiate a new http header response
            json_response = Await (http_client.SendAsync(http_msg))
        Catch ex As Exception
            ret_val = -1
            GoTo FinalChk
        End Try

        'initiate the response handler
        Using json_response

            Try
                'read the last modified date as a string value
                http_date = json_response.Content.Headers.GetValues("Last-Modified")(0)
            Catch ex As Exception
                ret_val = -2
                GoTo FinalChk
            End Try

        End Using

        'return the number of days since the file was updated
        Try
            'set ret_val to the difference in days between the local and web file dates (0 when the web file is not newer, as negatives are errors)
            ret_val = Math.Max(0L, DateDiff(DateInterval.Day, Date.ParseExact(my_date, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), Date.Parse(http_date, Globalization.CultureInfo.InvariantCulture)))
        Catch ex As Exception
            ret_val = -3
        End Try

FinalChk:
        '-------------------------------------------------
        http_msg.Dispose()

        Return ret_val

    End Function

End Module
