Imports System.Collections.ObjectModel

''' <summary>
''' Base Gb collection/Generic Class to dataclass functionalities  
''' </summary>
''' <remarks></remarks>
Public MustInherit Class gbBase
	

    ''' <summary>
    ''' Clone So Far so Good...
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() as object 
        ' MemberwiseClone makes a shallow copy, so reference-type fields are shared between the
        ' original and the copy.
        Dim NewObj as object = Me.MemberwiseClone
        Return NewObj
    End Function

End Class

Public MustInherit Class gbMasterBase


	
    ''' <summary>
    ''' Clone So Far so Good...
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() as object 
        ' This is the same shallow copy as gbBase.Copy, so reference-type fields stay shared.
        Dim NewObj as object = Me.MemberwiseClone
        Return NewObj
    End Function

End Class
