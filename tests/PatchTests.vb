Public Module PatchTests
End Module
