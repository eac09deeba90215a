' A plain collection of price lists, with no change notifications and no members of its own.
Option Strict Off
Option Explicit On
Imports System.Collections.ObjectModel
Namespace TYPES
<Serializable()> _
Public Class TINVPricelistCollType : Inherits Collection(Of TINVPricelistType)

End Class
End Namespace
