#!/usr/bin/perl
# Stand-in for the stats package's update.pl, which is not to be had here. It only
# records the call: one line with its name and arguments, printed and appended
# to scripts.log in the current directory.
use strict;
my $line = join(' ', 'update.pl', @ARGV) . "\n";
print $line;
open(my $log, '>>', 'scripts.log') or die "scripts.log: $!\n";
print $log $line;
close($log);
