' The parts keep their link and session state in shared members: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
