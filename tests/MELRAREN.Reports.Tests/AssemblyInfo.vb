' The tests share the program's static state (the open data file, settings caches): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
