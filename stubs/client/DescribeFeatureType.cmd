#!/bin/sh
# Stand-in for the client's DescribeFeatureType command: runs the stand-in client (Client.vb) under Mono.
exec mono "$(dirname "$0")/bin/Client.exe" DescribeFeatureType "$@"
