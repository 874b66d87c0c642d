' The tests share the program's static state (the open data file, settings caches).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
