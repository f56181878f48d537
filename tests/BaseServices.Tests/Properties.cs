using Xunit;

// The tests share ParamCache.GlobalWizardParams and the trace, so they run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]
