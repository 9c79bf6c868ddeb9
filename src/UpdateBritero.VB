Option Strict Off
Option Explicit On
Module UpdateBritero
	'This module handles read/writes for Update files
	
	Structure UpdateFileInfo 'This is just a dummy so we can get the file length
		<VBFixedString(50)> Public FirstName As String
		<VBFixedString(50)> Public LastName As String
		<VBFixedString(50)> Public IDCode As String
		<VBFixedString(50)> Public IDDate As String
		
        <VBFixedString(9950)> Public Extra As String
	End Structure
	
    Public Updat As UpdateFileInfo
    Public UpdateRecordNumber As Short 'the record number of the Update file
    Public UpdateName As String 'which update file we are reading/writing?
    Public UpdateNum As Short, UpdateFile As String, UpdateLen, UpdateLastRecord As Short
End Module
