Option Explicit
'//////////////////////////////////////////////////////////////////////////
'//  CopyLock Library  /////////////////////////////////////////////////////
'//////////////////////////////////////////////////////////////////////////
Module Module1
    ' ---- input parameters for specific function -----
    Public InputPara1 As String
    Public InputPara2 As String
    Public InputPara3 As String
    Public InputPara4 As String
    Public InputPara5 As String
    Public ExecuteFunction As Boolean
    '-------------------------------------------------------------------------
    ' Dongle Access Functions
    '-------------------------------------------------------------------------
    'Access the Dongle - See DongleResult for meanings of the return value.
    '-------------------------------------------------------------------------
    Public Declare Function cl_login Lib "CL32.DLL" Alias "cl_login" (ByVal dKey As String) As Short

    '-------------------------------------------------------------------------
    ' Dongle Feature Functions
    ' See DongleResult for meanings of the return value.
    '-------------------------------------------------------------------------

    'Get the model of the dongle
    Public Declare Function cl_get_model Lib "CL32.DLL" Alias "cl_get_model" (ByRef dBuf As Byte) As Short
    'Find out if the dongle is locked or unlocked
    Public Declare Function cl_lock_ok Lib "CL32.DLL" Alias "cl_lock_ok" () As Short

    'Get the ID number of the dongle
    Public Declare Function cl_get_id Lib "CL32.DLL" Alias "cl_get_id" (ByRef dBuf As Byte, ByVal dPass As String) As Short

    'Get the batch code of the dongle
    Public Declare Function cl_get_batch Lib "CL32.DLL" Alias "cl_get_batch" (ByRef dBuf As Byte, ByVal dPass As String) As Short

    'Set the factory signature into the dongle
    Public Declare Function cl_set_sign Lib "CL32.DLL" Alias "cl_set_sign" (ByRef dBuf As Byte, ByVal dPass As String) As Short
    'Get the factory signature back from the dongle
    Public Declare Function cl_get_sign Lib "CL32.DLL" Alias "cl_get_sign" (ByRef dBuf As Byte, ByVal dPass As String) As Short

    'Set the dongle counter to a value
    Public Declare Function cl_set_count Lib "CL32.DLL" Alias "cl_set_count" (ByVal dCount As Short, ByVal dPass As String) As Short

    'Read the dongle counter value
    Public Declare Function cl_get_count Lib "CL32.DLL" Alias "cl_get_count" (ByRef dCount As Short, ByVal dPass As String) As Short

    'Decrement the dongle counter value by dValue
    Public Declare Function cl_dec_count Lib "CL32.DLL" Alias "cl_dec_count" (ByVal dValue As Short, ByVal dPass As String) As Short

    'Increment the dongle counter value by dValue
    Public Declare Function cl_inc_count Lib "CL32.DLL" Alias "cl_inc_count" (ByVal dValue As Short, ByVal dPass As String) As Short

    'Change user password of the dongle
    Public Declare Function cl_change_pwd Lib "CL32.DLL" Alias "cl_change_pwd" (ByVal new_dPass As String, ByVal old_dPass As String) As Short

    'Change the word password of the dongle
    Public Declare Function cl_change_wpwd Lib "CL32.DLL" Alias "cl_change_wpwd" (ByVal new_dwPass As String, ByVal old_dwPass As String) As Short

    'Set the order signature into the dongle
    Public Declare Function cl_set_osign Lib "CL32.DLL" Alias "cl_set_osign" (ByRef dBuf As Byte, ByVal dPass As String) As Short
    'Read the order signature stored in the dongle
    Public Declare Function cl_get_osign Lib "CL32.DLL" Alias "cl_get_osign" (ByRef dBuf As Byte, ByVal dPass As String) As Short

    'Write a block of data into the dongle
    Public Declare Function cl_write_block Lib "CL32.DLL" Alias "cl_write_block" (ByRef dBuf As Byte, ByVal dPass As String, ByVal dBlock As Short, ByVal dPos As Short, ByVal dCount As Short) As Short
    'Read a block of data from the dongle
    Public Declare Function cl_read_block Lib "CL32.DLL" Alias "cl_read_block" (ByRef dBuf As Byte, ByVal dPass As String, ByVal dBlock As Short, ByVal dPos As Short, ByVal dCount As Short) As Short

    'Write a word into the dongle
    Public Declare Function cl_write_word Lib "CL32.DLL" Alias "cl_write_word" (ByVal dWord As Short, ByVal dPass As String, ByVal dBlock As Short, ByVal dPos As Short) As Short
    'Read a word from the dongle
    Public Declare Function cl_read_word Lib "CL32.DLL" Alias "cl_read_word" (ByRef dWord As Short, ByVal dPass As String, ByVal dBlock As Short, ByVal dPos As Short) As Short

    'Hardware Error Check
    Public Declare Function cl_is_link_active Lib "CL32.DLL" Alias "cl_is_link_active" () As Short

    'Get all information of the dongle (id, batchcode, signature, order signature, user
    'Block One data, user Block Two data, counter, max login users, current login users)
    Public Declare Function cl_get_all Lib "CL32.DLL" Alias "cl_get_all" (ByRef dID As Byte, ByRef dBatch As Byte, ByRef dSign As Byte, ByRef dOSign As Byte, ByRef dBlk1 As Byte, ByRef dBlk2 As Byte, ByRef dCount As Short, ByRef dMaxUser As Short, ByRef dActiveUsers As Short, ByVal dKey As String, ByVal dPass As String) As Short

    '-------------------------------------------------------------------------
    'Logout Copylock function
    Public Declare Function cl_logout Lib "CL32.DLL" Alias "cl_logout" () As Short

    Public Function DongleResult(ByRef dResult As Object) As String
        Select Case dResult
            Case 1
                DongleResult = "1 (Success)"
            Case 0
                DongleResult = "0 (Error: Different Dongle)"
            Case -1
                DongleResult = "-1 (Error: Dongle Missing)"
            Case -2
                DongleResult = "-2 (Error: OS found is NT/2000 and Driver COPYLOCK.SYS not found loaded)"
            Case -3
                DongleResult = "-3 (Error: Invalid Password)"
            Case -4
                DongleResult = "-4 (Error: Facility N.A. with this model of Dongle)"
            Case -5
                DongleResult = "-5 (Error: Can not write into Dongle)"
            Case -11
                DongleResult = "-11 (Invalid API library file (may be corrupted))"
            Case -6
                DongleResult = "-6 ([NetCopylock]Error: Login Count exhausted)"
            Case -7
                DongleResult = "-7 ([NetCopylock]Error: can not Logout)"
            Case -8
                DongleResult = "-8 ([NetCopylock]Error: can not open communication channel)"
            Case -9
                DongleResult = "-9 ([NetCopylock]Error: can not connect to NetDongle server)"
            Case -10
                DongleResult = "-10([NetCopylock]Error: can not close communication channel)"
        End Select
    End Function
End Module

Public Class DongleAccess
    Public Function LogIn(ByVal Value As String) As String
        LogIn = DongleResult(cl_login(Value))
    End Function
End Class
