/*
 * Hosted background service that does no work beyond logging a debug heartbeat every 10 seconds
 * until the host signals shutdown. It then logs a warning.
 */
namespace system_report_service;

public class Worker : BackgroundService
{
    private readonly ILogger<Worker> _logger;

    public Worker(ILogger<Worker> logger)
    {
        _logger = logger;
    }
    protected override async Task ExecuteAsync(CancellationToken stoppingToken)
    {
        while (!stoppingToken.IsCancellationRequested)
        {
            if (_logger.IsEnabled(LogLevel.Information))
            {
                _logger.LogDebug("Worker running at: {Time}", DateTimeOffset.Now);
            }
            // The delay takes the stopping token, so shutdown interrupts the wait instead of
            // letting it run its full 10 seconds.
            await Task.Delay(10000, stoppingToken);
        }

        _logger.LogWarning("Worker stopped.");
    }
}
