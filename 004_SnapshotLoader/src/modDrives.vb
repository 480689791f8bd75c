''' <summary>
''' Declares one record that holds a drive's properties as text, with physical disk, partition and
''' logical volume fields kept side by side for a single drive.
''' </summary>
Module modDrives

    Public Structure PhysicalDrive_struc
        'Physical Drives
        Dim Disk_Model As String
        Dim Disk_Index As String
        Dim Disk_InterfaceType As String
        ''' <summary>
        ''' Sizes are held as strings, so any numeric comparison or sum needs a parse first.
        ''' </summary>
        Dim Disk_Size As String
        Dim Disk_Status As String
        Dim Part_Bootable As String
        Dim Part_Index As String
        Dim Part_PrimaryPartition As String
        Dim Part_Size As String
        'Logical Drives
        Dim Logic_Caption As String
        Dim Logic_Description As String
        Dim Logic_FileSystem As String
        Dim Logic_Size As String
    End Structure

End Module
