Namespace Tmp
End Namespace
