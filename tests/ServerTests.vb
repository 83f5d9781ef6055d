Public Module ServerTests
End Module
