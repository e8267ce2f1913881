' The program keeps its open database and user in Module1's globals, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
