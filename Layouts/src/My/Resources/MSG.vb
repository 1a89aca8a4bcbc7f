Namespace My.Resources
Partial Module MSG

End Module
End Namespace
