#!/bin/sh
# Stand-in launcher: runs the model script GEOCARB_LastRun.R with Rscript in the current folder.
Rscript GEOCARB_LastRun.R
