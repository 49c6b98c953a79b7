' The tests drive windows, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
