' The program keeps its state in modules (Data's value store, the current item), so the tests run
' one after another.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
