' Declares MNMRelation, an empty class, in the TYPES.TCDRELCategory.PL namespace.
Namespace TYPES.TCDRELCategory.PL

  Public Class MNMRelation

  End Class

End Namespace
