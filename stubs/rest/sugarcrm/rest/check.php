<?php
// Answers 2 while the service is up.
echo '2';
