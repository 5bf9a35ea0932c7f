/*
 * Wraps System.ServiceProcess.ServiceController to start, stop and query Windows services by name.
 * Each method builds a new controller per call and shares no state. Exceptions from the controller
 * reach the caller, except in the existence check, which returns false on any failure.
 */
using System;
using System.ServiceProcess;

namespace DalraZo
{

    public class ServiceHelper
    {
        public void StartService(string ServiceName)
        {
            // Passes a single empty string as the start argument array.
            string[] args = { "" };
            StartService(ServiceName, args);
        }

        public void StartService(string ServiceName, string[] args)
        {
                try
                {
                    ServiceController sc = new ServiceController(ServiceName);
                    // Start is requested only when the status is not Running, so calling this on a
                    // running service does nothing.
                    if (sc.Status != ServiceControllerStatus.Running)
                    {
                        sc.Start(args);
                    }
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            
        }

        public void StopService(string ServiceName)
        {
                try
                {
                    ServiceController sc = new ServiceController(ServiceName);
                    // Stop is called without first checking the current status.
                    sc.Stop();
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            
        }

        public ServiceControllerStatus CheckServiceState(string ServiceName)
        {
            try
            {
                ServiceController sc = new ServiceController(ServiceName);
                return sc.Status;
            }
            catch (Exception ex)
            {
                throw ex;
            }

        }

        public bool CheckIfServiceExists(string ServiceName)
        {
            try
            {
                ServiceController sc = new ServiceController(ServiceName);
                // Reading Status queries the service, so an unknown name throws here and lands in
                // the catch.
                ServiceControllerStatus status = sc.Status;
                return true;
            }
            catch
            {
                return false;
            }
        }

    }

}
