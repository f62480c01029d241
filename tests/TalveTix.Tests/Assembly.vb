' The tests share one database file beside the test host and the forms' per-thread default instances.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
