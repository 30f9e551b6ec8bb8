' Tests of the rules the jobs rest on.
Imports PlayerEditor

Module RuleTests
End Module
